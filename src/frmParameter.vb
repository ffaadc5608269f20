Option Strict On
Option Explicit On 

Partial Public Class frmParameter

	Public Event Canceled(ByVal Purpose As String)
	Public Event OKd(ByVal Purpose As String)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private OKResult As Boolean
    Private CancelResult As Boolean
    Private mAppConfig As CALNERIAAppConfig
    Private mControllerConfig As CALNERIAControllerConfig
    Public Purpose As String


    ''' <summary>
    ''' Purpose must be set before the user clicks, because both events pass it back.
    ''' </summary>
    Public Overloads Sub Show(ByVal AppConfig As CALNERIAAppConfig, ByVal ControllerConfig As CALNERIAControllerConfig)
		mAppConfig = AppConfig
		mControllerConfig = ControllerConfig
		MyBase.Show()
	End Sub


    Private Sub frmParameter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

		RaiseEvent Canceled(Purpose)

	End Sub


	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
	
		' ignore rare times when the form is force to be visible
		' actually is sort of useless, we never get here with a null purpose
		Select Case Purpose
            Case "CountsPerMillisecond"
                Dim intEnteredValue As Integer
                Try
                    ' For CountsPerMillisecond a fraction such as 2.5 fails Integer.Parse, shows the
                    ' message and leaves the form open for another entry.
                    intEnteredValue = Integer.Parse(txtEntry1.Text)
                Catch ex As Exception
                    MsgBox("Can't convert the entry to a number" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Invalid Entry")
                    Exit Sub
                End Try

            Case "PositionLowLimit"
            Case "PositionHighLimit"
            Case "SpeedHighLimit"
            Case "DelayHighLimit"

        End Select
		
		' the form does put text in the space for minimum value, but the minimum, maximum and actual entry
		' value should be checked to insure that the control stays between them
		' convert the entry to a decimal, get display version of maximum and min values
		Dim decEnteredValue As Decimal
        Try
            decEnteredValue = Decimal.Parse(txtEntry1.Text)
        Catch ex As Exception
            MsgBox("Can't convert the entry to a number" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Invalid Entry")
            Exit Sub
        End Try
		Dim decMax As Decimal
        ' txtMaxValue and txtMinValue are labels, so the caller must fill them with plain numeric
        ' text before OK is pressed, or Decimal.Parse throws here.
        decMax = Decimal.Parse(txtMaxValue.Text) ' parse from what is in the label. It's already been converted

		' compare and use the limit or allow method of choosing
		If decEnteredValue > decMax Then
            ' The entry box takes the limit text exactly as it is displayed. For example, an entry
            ' of 500 with a maximum of 100 leaves "100".
            txtEntry1.Text = txtMaxValue.Text
            MsgBox("Entry value is too large." & vbNewLine & "Maximum value will be used instead.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Invalid Entry")
        End If

		Dim decMin As Decimal
        decMin = Decimal.Parse(txtMinValue.Text) ' parse from what is in the label. It's already been converted
		' This compares the value as entered, not the text that may have just been replaced.
		If decEnteredValue < decMin Then
            txtEntry1.Text = txtMinValue.Text
            MsgBox("Entry value is too small." & vbNewLine & "Minimum value will be used instead.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Invalid Entry")
        End If

		' OKd is raised even after clamping, but not after an entry that is no number. The form
		' never hides or closes itself, so the handler must do so.
		RaiseEvent OKd(Purpose)

	End Sub

End Class
