Partial Friend Class Form4
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents txt31 As System.Windows.Forms.TextBox
	Public WithEvents Command11 As System.Windows.Forms.Button
	Public WithEvents Combo2 As System.Windows.Forms.ComboBox
	Public WithEvents Command88 As System.Windows.Forms.Button
	Public WithEvents Command222 As System.Windows.Forms.Button
	Public WithEvents Command333 As System.Windows.Forms.Button
	Public WithEvents Command666 As System.Windows.Forms.Button
	Public WithEvents Command999 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents txt21 As System.Windows.Forms.TextBox
	Public WithEvents txt22 As System.Windows.Forms.TextBox
	Public WithEvents cmd2 As System.Windows.Forms.Button
	Public WithEvents txt23 As System.Windows.Forms.TextBox
	Public WithEvents txt24 As System.Windows.Forms.TextBox
	Public WithEvents txt25 As System.Windows.Forms.TextBox
	Public WithEvents Command12 As System.Windows.Forms.Button
	Public WithEvents Combo3 As System.Windows.Forms.ComboBox
	Public WithEvents Command888 As System.Windows.Forms.Button
	Public WithEvents Command2222 As System.Windows.Forms.Button
	Public WithEvents Command3333 As System.Windows.Forms.Button
	Public WithEvents Command6666 As System.Windows.Forms.Button
	Public WithEvents Command9999 As System.Windows.Forms.Button
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents Label3 As System.Windows.Forms.Label
#End Region
End Class
