Option Strict Off
Option Explicit On

Partial Public Class CALNERIA
	Inherits System.Windows.Forms.Form

End Class
