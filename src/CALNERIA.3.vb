Imports System.IO.Ports
Imports System.Threading
Imports System


Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
