' Declares a Windows Forms form whose only member is a single-precision pi constant.
Option Strict Off
Option Explicit On

Friend Class rasmeghos1
	Inherits System.Windows.Forms.Form

	Private Const pi As Single = 3.14159265

End Class
