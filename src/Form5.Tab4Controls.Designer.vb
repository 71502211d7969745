Partial Class Form5
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents Command6666 As System.Windows.Forms.Button
    Public WithEvents Command3333 As System.Windows.Forms.Button
    Public WithEvents Command2222 As System.Windows.Forms.Button
    Public WithEvents Command888 As System.Windows.Forms.Button
    Public WithEvents Combo3 As System.Windows.Forms.ComboBox
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Combo4 As System.Windows.Forms.ComboBox
    Public WithEvents Command2t As System.Windows.Forms.Button
    Public WithEvents Command22t As System.Windows.Forms.Button
    Public WithEvents Command33t As System.Windows.Forms.Button
    Public WithEvents Command66t As System.Windows.Forms.Button
    Public WithEvents Command99t As System.Windows.Forms.Button
    Public WithEvents List4 As System.Windows.Forms.ListBox
    Public WithEvents Command15 As System.Windows.Forms.Button
    Public WithEvents chk2 As System.Windows.Forms.CheckBox
    Public WithEvents txt45 As System.Windows.Forms.TextBox
    Public WithEvents txt44 As System.Windows.Forms.TextBox
    Public WithEvents txt46 As System.Windows.Forms.TextBox
    Public WithEvents Command10 As System.Windows.Forms.Button
    Public WithEvents txt43 As System.Windows.Forms.TextBox
    Public WithEvents txt41 As System.Windows.Forms.TextBox
    Public WithEvents Command9 As System.Windows.Forms.Button
    Public WithEvents txt42 As System.Windows.Forms.TextBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
