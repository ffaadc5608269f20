Imports System.Threading
Imports Main.Rs232

Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment; without it the file dialogs and other
    ''' COM-based parts fail at run time.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main()
        ' Blocks until this form closes, which ends the message loop and the program.
        System.Windows.Forms.Application.Run(New CALNERIA)
    End Sub

    ''' <summary>
    ''' Dim at class level makes this Private, so unlike the Friend fields it is not reachable from
    ''' other classes in the assembly.
    ''' </summary>
    Dim WithEvents SerialPort As Rs232
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base teardown runs last, after the owned components are gone.
        MyBase.Dispose(disposing)
    End Sub
#End Region


End Class
