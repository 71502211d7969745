''' <summary>
''' Handles the clock check at startup, first-run registry setup and the interface language, and
''' switches a fixed group of main-window commands on and off. zaban checks the system date, writes
''' default registry values the first time it runs, then reads the stored language and, for English,
''' rewrites captions across main and several calculation forms. Each registry read passes through
''' main.ttt1's text, so that control's contents are overwritten. menu_dis and menu_ena set Enabled
''' on the same items in the same order, so a change to one list should be copied to the other.
''' </summary>
Module language

    ''' <summary>
    ''' Win32 call that ends the user's session; the flag constants below are combined bitwise, and
    ''' EWX_FORCE is the only one this module uses.
    ''' </summary>
    Private Declare Function ExitWindowsEx Lib "user32" (ByVal uFlags As Integer, ByVal dwReserved As Integer) As Integer
    ''' <summary>
    ''' Because the logoff value is zero, passing EWX_FORCE alone (4) asks for a forced logoff
    ''' rather than a shutdown or reboot.
    ''' </summary>
    Const EWX_LOGOFF = 0
    Const EWX_SHUTDOWN = 1
    Const EWX_REBOOT = 2
    Const EWX_FORCE = 4

    ''' <summary>
    ''' Runs the clock check, the first-run setup and the caption update in that order. The
    ''' first-run block must finish writing Language before the value is read back at the pass
    ''' label.
    ''' </summary>
    Public Sub zaban()
        ' Both parts are evaluated with And, so both must hold: March 2008 passes 2008 <= 2008 and
        ' 3 < 10 and triggers the block, while November 2007 fails 11 < 10 and does not.
        If DateTime.Now.Year <= 2008 And DateTime.Now.Month < 10 Then
            MsgBox("System Time Error!!!!", vbCritical, "Error")
            ' Forces a logoff of the current Windows session after the user dismisses the message
            ' box, because MsgBox is modal.
            ExitWindowsEx(EWX_FORCE, 0)
            ' There is no Exit Sub after this call, so the registry and caption steps below still
            ' run after the close is requested.
            main.Close()
        End If
        ' Each registry call in this method uses the same root-key value and subkey path. The read
        ' result goes into ttt1's text so it can be compared on the next line.
        main.ttt1.Text = QueryValue(-2147483647, "SOFTWARE\SYTALIN\FendeBex", "First")
        ' A stored "1" means setup has already run, so key creation and the defaults are skipped;
        ' any other result, including a missing value, runs the setup.
        If main.ttt1.Text = "1" Then GoTo pass
        ' Creates the subkey first so the SetKeyValue calls have somewhere to write.
        CreateNewKey(-2147483647, "SOFTWARE\SYTALIN\FendeBex")
        SetKeyValue(-2147483647, "SOFTWARE\SYTALIN\FendeBex", "Designer", "sytalin velvato", REG_SZ)
        ' Persian is the default language, so on a first run the caption branch below sees
        ' "Persian" unless the settings form changes the value before it is read.
        SetKeyValue(-2147483647, "SOFTWARE\SYTALIN\FendeBex", "Language", "Persian", REG_SZ)
        ' Show is not modal, so execution moves straight on to marking setup as done and reading
        ' Language while the settings form stays open.
        seting.Show()
        ' The first-run marker is written last, so later runs skip this block.
        SetKeyValue(-2147483647, "SOFTWARE\SYTALIN\FendeBex", "First", "1", REG_SZ)
pass:
        ' ttt1 is reused to hold the language string. Only the exact values "English" and
        ' "Persian" match a branch below; any other value leaves every caption and check mark as
        ' it is.
        main.ttt1.Text = QueryValue(-2147483647, "SOFTWARE\SYTALIN\FendeBex", "Language")
        ' Rewrites the status text, the language check marks and the captions of the main menu and
        ' the curve, transition and two-layer forms with English strings.
        If main.ttt1.Text = "English" Then
            main.ToolStripStatusLabel1.Text = "[Design by sytalin velvato]"
            ' The two language menu items are checked as a pair, so exactly one shows as active
            ' after a match.
            main.EnglishToolStripMenuItem.Checked = True
            main.SdToolStripMenuItem.Checked = False

            main.ToolStripMenuItem3.Text = "Traffic"
            main.KToolStripMenuItem.Text = "Traffic Research"
            main.LToolStripMenuItem.Text = "Number of Line"
            main.JkgToolStripMenuItem.Text = "Road Analyse"

            main.ToolStripMenuItem5.Text = "Plan"
            main.ToolStripMenuItem18.Text = "Horizontal Curves Calculation"
            main.GToolStripMenuItem.Text = "Minimum Radius of curve"
            main.JToolStripMenuItem1.Text = "Simple Circular Curve"
            main.JToolStripMenuItem2.Text = "Tow-centerd Compound Curve"
            main.JToolStripMenuItem3.Text = "Three-centerd Compound Curve"
            main.JToolStripMenuItem4.Text = "Reverse Loop Curve,Serpentine"
            main.JToolStripMenuItem5.Text = "Spiral curve,Transition"
            main.ToolStripMenuItem11.Text = "Horizontal Curves Direction"
            main.ToolStripMenuItem20.Text = "Horizontal Alignment Table"
            main.ToolStripMenuItem28.Text = "Define Horizontal Alignment Visually"
            main.HgToolStripMenuItem1.Text = "Dever"
            main.JhyToolStripMenuItem.Text = "Widening on Curve"
            main.KjuToolStripMenuItem.Text = "Visibility on Horizontal Curves"
            main.ToolStripMenuItem21.Text = "Earth Work"
            main.KToolStripMenuItem2.Text = "Station Manager"
            main.KToolStripMenuItem3.Text = "Ground Level Elevation"
            main.KToolStripMenuItem4.Text = "Project Level Table"
            main.ToolStripMenuItem27.Text = "Define Project Level Visually"
            main.ToolStripMenuItem5541.Text = "Define Type"
            main.HToolStripMenuItem.Text = "Assign Type"
            main.OToolStripMenuItem.Text = "Sections Shape"
            main.KToolStripMenuItem5.Text = "Berm"
            main.KToolStripMenuItem6.Text = "Descending Gradient"
            main.KToolStripMenuItem7.Text = "Sections Shape Type"
            main.KToolStripMenuItem8.Text = "Berm Type"
            main.KToolStripMenuItem9.Text = "Descending Gradient Type"
            main.k21ToolStripMenuItem.Text = "Pavement"

            main.ToolStripMenuItemlk12.Text = "Bridge and Tunnel"


            main.FToolStripMenuItem.Text = "Cross Sections"
            main.FToolStripMenuItem1.Text = "Volume of earth work"
            main.ToolStripMenuItem26.Text = "Results"
            main.KToolStripMenuItem13.Text = "Error check"
            main.KToolStripMenuItem14.Text = "Tables"
            main.JToolStripMenuItem6.Text = "Input Data"
            main.JToolStripMenuItem7.Text = "Output Data"
            main.KToolStripMenuItem15.Text = "Drawing"
            main.JToolStripMenuItem8.Text = "Horizontal Alignment"
            main.JToolStripMenuItem9.Text = "Longitudinal Section"
            main.JToolStripMenuItem10.Text = "Project Level"
            main.JToolStripMenuItem11.Text = "Brukner Diagram"
            main.JToolStripMenuItem12.Text = "Cross Sections"

            main.ToolStripMenuItem13.Text = "Pavement"
            main.JkjToolStripMenuItem.Text = "One Layer theory"
            main.ToolStripMenuItem15.Text = "Tow Layer theory"

            ' Referring to Form3 through Form8 and dolaye by class name uses Visual Basic default
            ' instances, which are created on first access, so these forms may be built here
            ' before they are shown.
            Form3.chdraw.Text = "Draw Curve"
            Form4.chdraw.Text = "Draw Curve"
            Form5.chdraw.Text = "Draw Curve"
            Form7.chdraw.Text = "Draw Curve"
            Form8.chdraw.Text = "Draw Curve"

            Form2.Text = "Radius of curve"
            Form2.Label1.Text = "Radius of Horizontal Curves"
            Form2.Command1.Text = "Calculate"
            Form2.Command2.Text = "Exit"

            Form3.Text = "Simple Circular Curve"
            Form3._Label3_0.Text = "Simple Circular Curve"
            Form3.cmd1.Text = "Radius Calculation"
            Form3.cmd2.Text = "Calculate"
            Form3.Command1.Text = "Exit"
            Form3.Command12.Text = "Results"
            Form3.chk1.Text = "All Calculations"
            Form3._Label3_3.Text = "Number of Curves"

            Form4.Text = "Tow-centerd Compound Curve"
            Form4.Label3.Text = "Tow-centerd Compound Curve"
            ' The tab pages are given plain numbers, one for each stage of the compound-curve
            ' calculation on this form.
            Form4._SSTab1_TabPage0.Text = "1"
            Form4._SSTab1_TabPage1.Text = "2"
            Form4._SSTab1_TabPage2.Text = "3"
            Form4.cmd1.Text = "Radius Calculation"
            Form4.Command7.Text = "Radius Calculation"
            Form4.cmd2.Text = "Radius Calculation"
            Form4.Command1.Text = "Calculate"
            Form4.Command6.Text = "Calculate"
            Form4.Command5.Text = "Calculate"
            Form4.Command4.Text = "Exit"
            Form4.Command2.Text = "Exit"
            Form4.Command3.Text = "Exit"
            Form4.Command10.Text = "Results"
            Form4.Command11.Text = "Results"
            Form4.Command12.Text = "Results"
            Form4.chk1.Text = "All Calculations"
            ' The caption shows the design rule as a formula: the first radius equals the minimum
            ' radius, and the ratio of the two radii equals the ratio of their deflection angles.
            Form4.Label12.Text = "R1=Rmin  ,  R2/R1=Delta2/Delta1"

            Form5.Text = "Three-centerd Compound Curve"
            Form5.Label3.Text = "Three-centerd Compound Curve"
            Form5._SSTab1_TabPage0.Text = "1"
            Form5._SSTab1_TabPage1.Text = "2"
            Form5._SSTab1_TabPage2.Text = "3"
            Form5._SSTab1_TabPage3.Text = "4"
            Form5.cmd1.Text = "Radius Calculation"
            Form5.Command6.Text = "Radius Calculation"
            Form5.Command8.Text = "Radius Calculation"
            Form5.Command9.Text = "Radius Calculation"
            Form5.Command1.Text = "Calculate"
            Form5.Command5.Text = "Calculate"
            Form5.Command7.Text = "Calculate"
            Form5.Command10.Text = "Calculate"
            Form5.Command12.Text = "Results"
            Form5.Command13.Text = "Results"
            Form5.Command14.Text = "Results"
            Form5.Command15.Text = "Results"
            Form5.Command4.Text = "Exit"
            Form5.chk1.Text = "All Calculations"

            Form8.Text = "Spiral curve,Transition"
            Form8.Label3.Text = "Spiral curve,Transition"
            Form8.cmd1.Text = "Radius Calculation"
            Form8.Command1.Text = "Calculate"
            Form8.Command4.Text = "Exit"

            dolaye.Text = "Tow Layer theory"
            dolaye.Frame1.Text = "First Layer information"
            dolaye.Label1.Text = "First Layer Thickness"
            ' These two labels are cleared instead of being given English text, so they appear
            ' blank in the English interface.
            dolaye.Label3.Text = ""
            dolaye.Label5.Text = ""
            dolaye.Label9.Text = "Contiguity Presure"
            dolaye.Label7.Text = "Radius of Contiguity"
            dolaye.Command1.Text = "Calculate"
            dolaye.Command2.Text = "Exit"

        End If
        ' The Persian branch changes only the status text and the check marks and sets no other
        ' captions.
        If main.ttt1.Text = "Persian" Then
            main.ToolStripStatusLabel1.Text = "[www.bravovia.ir]"
            main.EnglishToolStripMenuItem.Checked = False
            main.SdToolStripMenuItem.Checked = True

        End If
    End Sub


    ''' <summary>
    ''' Disables the save commands, the calculation, earthwork, result and drawing menu items and
    ''' the matching toolbar buttons. Items not listed here, such as the traffic entries and the
    ''' minimum radius item, keep their state.
    ''' </summary>
    Public Sub menu_dis()
        main.SaveToolStripMenuItem.Enabled = False
        main.SaveAsToolStripMenuItem.Enabled = False
        main.JToolStripMenuItem1.Enabled = False
        main.JToolStripMenuItem2.Enabled = False
        main.JToolStripMenuItem3.Enabled = False
        main.JToolStripMenuItem4.Enabled = False
        main.JToolStripMenuItem5.Enabled = False
        main.ToolStripMenuItem11.Enabled = False
        main.ToolStripMenuItem20.Enabled = False
        main.ToolStripMenuItem29.Enabled = False
        main.ToolStripMenuItem28.Enabled = False
        main.KToolStripMenuItem2.Enabled = False
        main.KToolStripMenuItem3.Enabled = False
        main.KToolStripMenuItem4.Enabled = False
        main.ToolStripMenuItem27.Enabled = False
        main.OToolStripMenuItem.Enabled = False
        main.KToolStripMenuItem5.Enabled = False
        main.KToolStripMenuItem6.Enabled = False
        main.KToolStripMenuItem7.Enabled = False
        main.KToolStripMenuItem8.Enabled = False
        main.KToolStripMenuItem9.Enabled = False
        main.k21ToolStripMenuItem.Enabled = False
        main.ToolStripMenuItemlk12.Enabled = False
        main.FToolStripMenuItem.Enabled = False
        main.FToolStripMenuItem1.Enabled = False
        main.KToolStripMenuItem13.Enabled = False
        main.JToolStripMenuItem6.Enabled = False
        main.JToolStripMenuItem7.Enabled = False
        main.JToolStripMenuItem8.Enabled = False
        main.JToolStripMenuItem9.Enabled = False
        main.JToolStripMenuItem10.Enabled = False
        main.JToolStripMenuItem11.Enabled = False
        main.JToolStripMenuItem12.Enabled = False
        main.ToolStripButton3.Enabled = False
        main.ToolStripButton12.Enabled = False
        main.ToolStripButton11.Enabled = False
        main.ToolStripButton14.Enabled = False
        main.ToolStripButton13.Enabled = False
        main.ToolStripButton10.Enabled = False
        main.ToolStripButton22.Enabled = False
        main.ToolStripButton8.Enabled = False
        main.ToolStripButton9.Enabled = False
        main.ToolStripMenuItem30.Enabled = False
    End Sub
    ''' <summary>
    ''' Enables exactly the items that menu_dis disables, in the same order, so calling the two in
    ''' turn restores the original state.
    ''' </summary>
    Public Sub menu_ena()
        main.SaveToolStripMenuItem.Enabled = True
        main.SaveAsToolStripMenuItem.Enabled = True
        main.JToolStripMenuItem1.Enabled = True
        main.JToolStripMenuItem2.Enabled = True
        main.JToolStripMenuItem3.Enabled = True
        main.JToolStripMenuItem4.Enabled = True
        main.JToolStripMenuItem5.Enabled = True
        main.ToolStripMenuItem11.Enabled = True
        main.ToolStripMenuItem20.Enabled = True
        main.ToolStripMenuItem29.Enabled = True
        main.ToolStripMenuItem28.Enabled = True
        main.KToolStripMenuItem2.Enabled = True
        main.KToolStripMenuItem3.Enabled = True
        main.KToolStripMenuItem4.Enabled = True
        main.ToolStripMenuItem27.Enabled = True
        main.OToolStripMenuItem.Enabled = True
        main.KToolStripMenuItem5.Enabled = True
        main.KToolStripMenuItem6.Enabled = True
        main.KToolStripMenuItem7.Enabled = True
        main.KToolStripMenuItem8.Enabled = True
        main.KToolStripMenuItem9.Enabled = True
        main.k21ToolStripMenuItem.Enabled = True
        main.ToolStripMenuItemlk12.Enabled = True
        main.FToolStripMenuItem.Enabled = True
        main.FToolStripMenuItem1.Enabled = True
        main.KToolStripMenuItem13.Enabled = True
        main.JToolStripMenuItem6.Enabled = True
        main.JToolStripMenuItem7.Enabled = True
        main.JToolStripMenuItem8.Enabled = True
        main.JToolStripMenuItem9.Enabled = True
        main.JToolStripMenuItem10.Enabled = True
        main.JToolStripMenuItem11.Enabled = True
        main.JToolStripMenuItem12.Enabled = True
        main.ToolStripButton3.Enabled = True
        main.ToolStripButton12.Enabled = True
        main.ToolStripButton11.Enabled = True
        main.ToolStripButton14.Enabled = True
        main.ToolStripButton13.Enabled = True
        main.ToolStripButton10.Enabled = True
        main.ToolStripButton22.Enabled = True
        main.ToolStripButton8.Enabled = True
        main.ToolStripButton9.Enabled = True
        main.ToolStripMenuItem30.Enabled = True
    End Sub
End Module
