' Acts as a four-way picker: each of Command1 to Command4 shows exactly one of i1 to i4, hides the
' rest and writes the matching letter into lbl1. Loading calls zaban, then starts in the same
' state Command2 produces, with i1 shown and lbl1 reading A.
Option Strict Off
Option Explicit On
Friend Class anva
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The pairing does not follow the button number: Command1 selects i2 and B, while Command2
    ''' selects i1 and A.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        i1.Visible = False
        i2.Visible = True
        i3.Visible = False
        i4.Visible = False
        lbl1.Text = "B"
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        i1.Visible = True
        i2.Visible = False
        i3.Visible = False
        i4.Visible = False
        lbl1.Text = "A"
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        i1.Visible = False
        i2.Visible = False
        i3.Visible = True
        i4.Visible = False
        lbl1.Text = "C"
    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        i1.Visible = False
        i2.Visible = False
        i3.Visible = False
        i4.Visible = True
        lbl1.Text = "D"
    End Sub
    Private Sub anva_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        zaban()

        ' All four are hidden first and then i1 is shown, so exactly one of them is visible when
        ' the form opens.
        i1.Visible = False
        i2.Visible = False
        i3.Visible = False
        i4.Visible = False

        i1.Visible = True
        i2.Visible = False
        i3.Visible = False
        i4.Visible = False

        lbl1.Text = "A"

    End Sub


    Private Sub Label1_Click()

    End Sub
End Class
