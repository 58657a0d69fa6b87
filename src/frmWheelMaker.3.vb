Option Strict Off
Option Explicit On 


Partial Friend Class frmWheelMaker
	Inherits System.Windows.Forms.Form

End Class
