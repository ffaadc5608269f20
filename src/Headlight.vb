Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.Windows.Forms.Label
Imports System.Drawing

Public Class Headlight
#Region "---------------------Class Members-------------------------"

    Public Enum LampState
        LampOn = 1
        LampOff = 0
    End Enum

    ''' <summary>
    ''' A new lamp starts as LampOff, because that member is 0, the field's default value.
    ''' </summary>
    Private mOnState As LampState 'Current state of the lamp

#End Region 'Class Members

#Region "---------------------Constructors-------------------------"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region 'Constructors

#Region "---------------------Subrotines-------------------------"


#End Region 'Subrotines

#Region "---------------------Properties-------------------------"

    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        ' Base painting comes first so the symbol is drawn over the background.
        MyBase.OnPaint(pe)
        Dim pnCircle As New Pen(Color.Black, 1)
        Dim pnLine As New Pen(Color.White, 3) 'For the slant on the headlight
        Dim rcLens As New Rectangle(38, 18, 15, 15) 'Make a rectangle for our star headlight control
        Dim ptLowerBlack As New Point(5, 7)
        Dim ptHigherBlack As New Point(5, 33)
        Dim ptMidBlack As New Point(15, 20)

        ' Fixed pixel coordinates sized for the 50x39 control; they do not follow a resize.
        Dim rcSplits As New Rectangle(21, 0, 45, 35)

        Dim ptHighHorizBlack As New Point(20, 9)
        Dim ptMidHorizBlack As New Point(8, 6)
        Dim ptHighHorizFront As New Point(19, 18)
        Dim ptMidHorizFront As New Point(6, 18)
        Dim ptLowHorizBlack As New Point(20, 27)
        Dim ptLowHorizFront As New Point(8, 30)

        ' Values other than 0 and 1 can be cast into the enum, and they draw no symbol.
        If mOnState = LampState.LampOff Then
            Dim brOff As New SolidBrush(Color.Black) 'A brush for the slice
            ' Angles run clockwise from the x-axis, so 135 to 225 degrees is the left-facing wedge
            ' of the ellipse centred at (43.5, 17.5).
            pe.Graphics.FillPie(brOff, rcSplits, 135, 90)
            pnLine.Color = Me.BackColor 'this way the slashes will be invisible
            'Because they don't go all the way around
            pe.Graphics.DrawLine(pnLine, ptHighHorizBlack, ptMidHorizBlack)
            pe.Graphics.DrawLine(pnLine, ptHighHorizFront, ptMidHorizFront)
            pe.Graphics.DrawLine(pnLine, ptLowHorizBlack, ptLowHorizFront)
            brOff.Dispose()
        ElseIf mOnState = LampState.LampOn Then
            'This is the white headlight 
            Dim brOn As New SolidBrush(Color.White) 'An On brush for the little white slice
            pe.Graphics.FillPie(brOn, rcSplits, 135, 90)
            pe.Graphics.DrawPie(pnCircle, rcSplits, 135, 90)

            'This is the divider strip and circle
            pnLine.Color = Color.White
            pe.Graphics.DrawLine(pnLine, ptHighHorizBlack, ptMidHorizBlack)
            pe.Graphics.DrawLine(pnLine, ptHighHorizFront, ptMidHorizFront)
            pe.Graphics.DrawLine(pnLine, ptLowHorizBlack, ptLowHorizFront)
            brOn.Dispose()
        End If
        pnCircle.Dispose()
        pnLine.Dispose()
    End Sub

    Public Property OnState() As LampState
        Get
            Return mOnState
        End Get
        Set(ByVal Value As LampState)
            mOnState = Value
            ' Paints at once with a Graphics made for the control, so the new state shows before
            ' the setter returns.
            Dim PaintArgs As PaintEventArgs = New PaintEventArgs(Me.CreateGraphics, Me.DisplayRectangle)
            Me.InvokePaint(Me, PaintArgs)
            PaintArgs.Graphics.Dispose()
        End Set
    End Property

#End Region 'Properties

End Class
