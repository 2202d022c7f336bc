Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    Private Sub LoadSavedConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadSavedConfigurationToolStripMenuItem.Click
        Dim entry As Byte                           'loop variable for loading data
        Dim ret_val As DialogResult
        Dim file As String
        Dim words As String()
        Dim model As String
        Dim settings As Double()
        Dim modelMatches As Boolean

        ' Cancel or closing the dialog leaves every field unchanged.
        ret_val = dlgOpen.ShowDialog()                      'open dialog asks for place to open data file
        If ret_val = DialogResult.OK Then                   'open button selected
            file = My.Computer.FileSystem.ReadAllText(dlgOpen.FileName) 'once button is selected data file is read.
            ' Only single spaces separate fields. Two spaces in a row give an empty field that
            ' shifts every later index, and line breaks are not separators, so a trailing newline
            ' stays in the last value. Layout: 0 port, 1 and 2 model, 3 to 8 airflow for G, Y1,
            ' Y2, W1, W2, E, 9 to 14 the matching speed limits, 15 actual fresh air, 16 fresh air,
            ' 17 period, 18 duration.
            words = file.Split(CType(" ", Char()))                      'data values are loaded into a string.
            ' Indices up to 17 are written into settings and up to 18 are read from words, so a
            ' file needs at least 19 fields. A shorter file, or a field that is not a number, is
            ' reported as a damaged file; fields set before the failing one stay set.
            ReDim settings(words.Length - 2)                            'Final value redundant is excluded.

            Try
                ' Field 0 is the saved port number. Any failure is ignored and loading goes on with
                ' the port unchanged.
                Comm1.CommPort = Convert.ToByte(words(0))                'connect to configuration tool port
            Catch ex As Exception
            End Try
            ' Convert.ToByte throws on a non-numeric field or one outside 0 to 255, and such a file
            ' is reported as damaged. A False result is treated as a mismatch: nothing is loaded
            ' and only the message is shown.
            Try
            modelMatches = window.setModel(Convert.ToByte(words(1)), Convert.ToByte(words(2))) 'sets properties and model number
            If Not modelMatches Then                                                           'if model and data attached are not the same the program wont honor script. ' error check
                ' Builds the model name only for the message. Field 1 = 255 means no name;
                ' otherwise field 1 mod 4 picks the family, and for remainders 2 and 3 field 2
                ' refines it (255 gives no name, 0 gives 3642 or 4860, anything else 3036).
                ' Example: fields 6 and 0 give 6 mod 4 = 2, so "3642".
                If CDbl(words(1)) = 255 Then
                    model = ""
                ElseIf CDbl(words(1)) Mod 4 = 0 Then
                    model = "1218"
                ElseIf CDbl(words(1)) Mod 4 = 1 Then
                    model = "2430"
                ElseIf CDbl(words(1)) Mod 4 = 2 Then
                    If CDbl(words(2)) = 255 Then
                        model = ""
                    ElseIf CDbl(words(2)) = 0 Then
                        model = "3642"
                    Else : model = "3036"
                    End If
                ElseIf CDbl(words(1)) Mod 4 = 3 Then
                    If CDbl(words(2)) = 255 Then
                        model = ""
                    ElseIf CDbl(words(2)) = 0 Then
                        model = "4860"
                    Else : model = "3036"
                    End If
                Else
                    model = ""
                End If
                MsgBox("ERROR. The data file you selected cannot be" & vbNewLine & _
                        "loaded. The data file is for model " & model & " and does" & vbNewLine & _
                        "not match the unit you are configuring. Please" & vbNewLine & _
                        "select a different data file or manually change the" & vbNewLine & _
                        "settings.", MsgBoxStyle.Critical, "Model Number")
                Exit Sub
            Else
                For entry = 0 To 5
                    ' window.setRequestedSpeed receives the raw file numbers; only the displayed
                    ' airflow below is scaled by units. Slot 0 gets fields 3 to 8, slot 1 gets
                    ' fields 9 to 14.
                    window.setRequestedSpeed(0, entry, CDbl(words(entry + 3)))
                    window.setRequestedSpeed(1, entry, CDbl(words(entry + 9)))      'loads all loads data files 
                Next
                ' Only airflow fields 3 to 8 are scaled for display when units is 3 or 4. The
                ' factor is 4.7195 * 0.1 = 0.47195, so a stored 1000 shows as 471.95. Speed limits
                ' in fields 9 to 14 are always shown as stored.
                For entry = 3 To 8
                    If units = 3 Or units = 4 Then
                        ' words(entry) is a String, so the multiply relies on implicit conversion,
                        ' which follows the current culture and throws InvalidCastException on
                        ' text that is not a number.
                        settings(entry) = words(entry) * 4.7195 * 0.1
                    Else
                        settings(entry) = words(entry)
                    End If

                Next

                nudRequestedG.Text = settings(3)
                nudRequestedY1.Text = settings(4)
                nudRequestedY2.Text = settings(5)
                nudRequestedW1.Text = settings(6)
                nudRequestedW2.Text = settings(7)
                nudRequestedE.Text = settings(8)
                nudRequestedLimitG.Text = words(9)
                nudRequestedLimitY1.Text = words(10)
                nudRequestedLimitY2.Text = words(11)
                nudRequestedLimitW1.Text = words(12)
                nudRequestedLimitW2.Text = words(13)
                nudRequestedLimitE.Text = words(14)

            End If

            ' Reached only when the model check passed.
            If units = 3 Or units = 4 Then
                settings(15) = words(15) * 4.7195 * 0.1
            Else
                settings(15) = words(15)
            End If

            nudActualFreshAir.Text = settings(15)
            ' Field 16 goes to the control unscaled; of the fresh-air pair only field 15 is scaled
            ' by units.
            nudFreshAir.Text = words(16)

            If units = 3 Or units = 4 Then
                settings(17) = words(17) * 4.7195 * 0.1
            Else
                settings(17) = words(17)
            End If

            nudPeriod.Text = words(17)
            nudDuration.Text = words(18)
            Catch ex As Exception
                MsgBox("ERROR. The data file you selected cannot be" & vbNewLine & _
                        "loaded. It is damaged or is not a data file.", MsgBoxStyle.Critical, "Data File")
            End Try
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()                  'closes the program
    End Sub

    Private Sub SwitchesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchesToolStripMenuItem.Click
        ' Switches and About are kept mutually exclusive through the menusOpen flags: opening one
        ' closes the other if its flag is set.
        menusOpen.generic = True            'Switches is a generic menu
        If menusOpen.about = True Then      'This if statment checks if the about menu is open before opening switches
            About.Close()
            menusOpen.about = False
        End If
        Switches.Show()                     'shows switches menu
        Switches.Focus()                    'beings focus to switches menu over generic
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        menusOpen.about = True              'About is a menu by itself not part of Generic
        If menusOpen.generic = True Then    'This if statment checks to see if Generic is open before opening About menu
            Switches.Close()
            menusOpen.generic = False
        End If
        ' Copied before Show so About displays the firmware version already shown on this form.
        About.lblFirmware.Text = lblVersionNumber.Text  'Displays the firmware version on the about menu
        About.Show()                                    'About menu opens
        About.Focus()                                   'About begins focus
    End Sub

    Private Sub EACDamperToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Generic.Text = "EAC Damper" 'Changes Generic to begin Fan Default

        ' Generic is the default form instance shared by every help and status screen, so each
        ' caller sets the title, visible content, size and OK button itself. Whatever a caller
        ' leaves alone keeps the previous screen's value.
        Generic.lblMessage.Visible = True   'Shows the label that has the words for the menus
        Generic.lblMessage.Text = "Because bringing in fresh air usually increases the" & vbNewLine & _
        "energy requirements of the home, this program" & vbNewLine & _
        "provides a feature to minimize the amount of over-" & vbNewLine & _
        "ventilation when in heating or cooling." & vbNewLine & vbLf & _
        "You have the option of re-assigning the function of" & vbNewLine & _
        "the EAC relay to control a fresh air damper. It will" & vbNewLine & _
        "close the damper if too much air is being brought in" & vbNewLine & _
        "during heating or cooling, but will also ensure that" & vbNewLine & _
        "the minimum required amount is always supplied."   'Displays words in the box of Generic
        ' Size follows the label: its right edge plus a 12 pixel margin, and the height adds a
        ' fixed 32 plus 12. Example: a label at (12, 9) that is 280 by 140 gives a form 304 by
        ' 193.
        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12   'resizes box so it fits words perfectly
        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12
        Generic.OKButton.Visible = False                                                'Makes OK button invisible
        Generic.Show()                                                                  'Displays Generic
        Generic.Focus()                                                                 'Takes focus back to Fan Default
    End Sub

    Private Sub PowerCloseSpringOpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PowerCloseSpringOpenToolStripMenuItem.Click
        ' Clicking never leaves this item unchecked: if it is checked the other damper option is
        ' cleared, otherwise it is checked again.
        If PowerCloseSpringOpenToolStripMenuItem.Checked = True Then
            PowerOpenSpringCloseToolStripMenuItem.Checked = False 'turns off Open when closed is turned on
        Else
            PowerCloseSpringOpenToolStripMenuItem.Checked = True 'turn on close
        End If
        ' Both states are sent only after the toggle above, so window receives the final pair
        ' together with lastfocus.
        window.getRequestedConfiguration(PowerCloseSpringOpenToolStripMenuItem.Checked, PowerOpenSpringCloseToolStripMenuItem.Checked, lastfocus, 23)  'passes through the function back to The Watch 
    End Sub

    Private Sub PowerOpenSpringCloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PowerOpenSpringCloseToolStripMenuItem.Click
        ' Mirror of the Power Close handler with the two items swapped.
        If PowerOpenSpringCloseToolStripMenuItem.Checked = True Then
            PowerCloseSpringOpenToolStripMenuItem.Checked = False
        Else : PowerOpenSpringCloseToolStripMenuItem.Checked = True
        End If
        window.getRequestedConfiguration(PowerCloseSpringOpenToolStripMenuItem.Checked, PowerOpenSpringCloseToolStripMenuItem.Checked, lastfocus, 23)  'saves the damper type and still allows focus

    End Sub

    Private Sub ASHRAE62_2MonitorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreshAirMonitorToolStripMenuItem.Click
        window.setRequestedMenusOpen(1)                                     'sends menu open function calling which diagnostic tool after writing to board
        Diagnostics.Text = "Fresh Air Monitor"                             'Changes text to fresh air monitor
        Diagnostics.Show()                                                  'opens diagnostics menu
        Diagnostics.Focus()                                                 'initiates focus on diagnostics
    End Sub

    Private Sub MotorStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MotorStatusToolStripMenuItem.Click
        window.setRequestedMenusOpen(2)                                     'sends menu open function calling Diagnostic 2 after writing to board
        Generic.Text = "Motor Status"                                       'changes text to motor status
        Generic.lblMessage.Visible = True                                   'shows label that contains motor status information
        ' The label is filled before its size is read below, so the form fits the status text just
        ' written.
        window.getControlStatus(Generic.lblMessage)                         'calls for motor status and information to be shared on generic menu
        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12 - 10
        Generic.OKButton.Visible = False                                   'improves asthetics
        Generic.Show()                                                      'shows generic menu
        Generic.Focus()                                                     'generic menu gets focus
    End Sub

    Private Sub ServiceLoggerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceLoggerToolStripMenuItem.Click
        Service_Logger_Window.Show()                'displays service logger
        Service_Logger_Window.Focus()               'service logger menu gets focus
    End Sub

    Private Sub Help_Menus_ServiceLoggerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Menus_ServiceLoggerToolStripMenuItem.Click
        Generic.Text = "Service Logger"                     'changes text to service logger
        Generic.lblMessage.Visible = False                  'invisibles information label of generic
        'Displaying a rich text box with specific font and information so formatting is correct.
        Generic.RichTextBox1.Rtf = _
                "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbNewLine & _
                "\viewkind4\uc1\pard\f0\fs17 The \i Service Logger \i0 records the\par" & vbNewLine & _
                "blower airflow and speed limit set\par" & vbNewLine & _
                "points, as well as airflow data\par" & vbNewLine & _
                "related to the \i Auto \i0 mode of \i Air Cycle\i0\par" & vbNewLine & _
                "operation. The data is written to the\par" & vbNewLine & _
                "laptop and can be reviewed later."
        ' The text has hand-placed \par breaks at \fs17 (8.5 point, since RTF sizes are in
        ' half-points), so this fixed box size is matched to those lines; changing the wording
        ' needs a new width and height.
        Generic.RichTextBox1.Width = 180                    'set rich text box width
        Generic.RichTextBox1.Height = 78                    'set rich text box height
        ' Rich text screens add 5 more pixels of width and take 10 off the height. Example: a box
        ' at (12, 12) that is 180 by 78 gives a form 209 by 124.
        Generic.Width = Generic.RichTextBox1.Location.X + Generic.RichTextBox1.Width + 12 + 5           'sets width of generic
        Generic.Height = 32 + Generic.RichTextBox1.Location.Y + Generic.RichTextBox1.Height + 12 - 10   'sets height of generic
        Generic.OKButton.Visible = False                    'invisibles button
        Generic.Show()                                      'loads up generic menu
        Generic.Focus()                                     'gives generic focus
    End Sub

    Private Sub FactoryDefaultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FactoryDefaultsToolStripMenuItem.Click
        Factory_Defaults.Show()                     'shows factory defaults menu
        Factory_Defaults.Focus()                    'gives factory defaults menu focus
    End Sub

    Private Sub Help_Menus_FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Menus_FileToolStripMenuItem.Click
        File.Show()                         'shows file menu
        File.Focus()                        'gives file focus
    End Sub

    Private Sub Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem.Click
        Fresh_Air_Monitor.Show()            'shows Fresh air monitor menu
        Fresh_Air_Monitor.Focus()           'gives focus to fresh air monitor
    End Sub

    Private Sub Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem.Click
        Generic.Text = "Motor Status "              'changes text to motor status
        Generic.lblMessage.Visible = True           'shows messaging label
        Generic.lblMessage.Text = "Motor Status shows the" & vbNewLine & _
        "current operating state of" & vbNewLine & _
        "the motor, including any" & vbNewLine & _
        "known errors."                             'loads up generic menu and securrate information on what motor status is
        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12          'sets width
        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12   ' sets height
        Generic.OKButton.Visible = False
        Generic.Show()                              'shows generic
        Generic.Focus()                             'gives generic focus
    End Sub

    Private Sub OverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverviewToolStripMenuItem.Click
        Generic.Text = "ECMConfig Overview"
        Generic.lblMessage.Visible = True
        Generic.lblMessage.Text = "This ECMConfig tool interfaces with" & vbNewLine & _
        "the SCB via USB and allows the" & vbNewLine & _
        "user to customize the operation of" & vbNewLine & _
        "the blower to fit a specific" & vbNewLine & _
        "application. It allows the user to view" & vbNewLine & _
        "various operating parameters of the" & vbNewLine & _
        "system such as the Air Handler" & vbNewLine & _
        "Model, Actual Airflow, Actual Speed," & vbNewLine & _
        "Requested Airflow and Speed Limits." & vbNewLine & vbLf & _
        "Once the system has been" & vbNewLine & _
        "configured, and the desired settings" & vbNewLine & _
        "are found, the user can save the" & vbNewLine & _
        "complete configuration to their" & vbNewLine & _
        "computer. That configuration can" & vbNewLine & _
        "then be loaded onto another board" & vbNewLine & _
        "in the future, reducing installation" & vbNewLine & _
        "time on multiple similar installations."
        Generic.Width = Generic.lblMessage.Location.X + Generic.lblMessage.Width + 12
        Generic.Height = 32 + Generic.lblMessage.Location.Y + Generic.lblMessage.Height + 12
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()
    End Sub

    Private Sub ActualSpeedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualSpeedToolStripMenuItem.Click
        Generic.Text = "Actual Speed"
        Generic.lblMessage.Visible = False
        Generic.RichTextBox1.Rtf = _
                "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbNewLine & _
                "\viewkind4\uc1\pard\f0\fs17 The number displayed underneath ""\i Actual\par" & vbNewLine & _
                "Speed\i0 "" is the exact speed of the motor.\par" & vbNewLine & _
                "There is no time lag. This value will\par" & vbNewLine & _
                "fluctuate slightly as the motor is constantly\par" & vbNewLine & _
                "adjusting its torque to deliver the requested\par" & vbNewLine & _
                "airflow. Large changes of speed indicate\par" & vbNewLine & _
                "the blower is ramping up or down. If no\par" & vbNewLine & _
                "speed limit is entered, the actual speed\par" & vbNewLine & _
                "may slightly exceed 1800 RPM."
        Generic.RichTextBox1.Width = 209
        Generic.RichTextBox1.Height = 117
        Generic.Width = Generic.RichTextBox1.Location.X + Generic.RichTextBox1.Width + 12 + 5
        Generic.Height = 32 + Generic.RichTextBox1.Location.Y + Generic.RichTextBox1.Height + 12 - 10
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()
    End Sub

    Private Sub ModesOfOperationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModesOfOperationToolStripMenuItem.Click
        Modes_of_Operation.Show()
        Modes_of_Operation.Focus()
    End Sub

    Private Sub RequestedAirflowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequestedAirflowToolStripMenuItem.Click
        Generic.Text = "Requested Airflow"
        Generic.lblMessage.Visible = False
        Generic.RichTextBox1.Rtf = _
                "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbNewLine & _
                "\viewkind4\uc1\pard\f0\fs17 The number displayed underneath\par" & vbNewLine & _
                "\i Requested Airflow \i0 is the programmed\par" & vbNewLine & _
                "set point (desired) for each mode of\par" & vbNewLine & _
                "operation. If the value is grayed out,\par" & vbNewLine & _
                "it is locked to the Hi Cool value and\par" & vbNewLine & _
                "cannot be changed. Refer to the\par" & vbNewLine & _
                 """Lock to Hi Cool"" Help screen for\par" & vbNewLine & _
                "more information."
        Generic.RichTextBox1.Width = 182
        Generic.RichTextBox1.Height = 104
        Generic.Width = Generic.RichTextBox1.Location.X + Generic.RichTextBox1.Width + 12 + 5
        Generic.Height = 32 + Generic.RichTextBox1.Location.Y + Generic.RichTextBox1.Height + 12 - 10
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()

    End Sub

    Private Sub RequestedSpeedLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequestedSpeedLimitToolStripMenuItem.Click
        Generic.Text = "Requested Speed Limit"
        Generic.lblMessage.Visible = False
        Generic.RichTextBox1.Rtf = _
                "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbNewLine & _
                "\viewkind4\uc1\pard\f0\fs17 The numbers underneath the\par" & vbNewLine & _
                "\i Requested Speed Limit \i0 are\par" & vbNewLine & _
                "the highest speed allowed for\par" & vbNewLine & _
                "the selected mode of\par" & vbNewLine & _
                "operation. They can be\par" & vbNewLine & _
                "adjusted to reduce noise or to\par" & vbNewLine & _
                "limit static pressure.\par" & vbNewLine & _
                "\par" & vbNewLine & _
                "These numbers are\par" & vbNewLine & _
                "unaffected by the ""Lock to\par" & vbNewLine & _
                "Hi Cool"" check boxes.\par" & vbNewLine & _
                "\par" & vbNewLine & _
                "The permissible speed range is\par" & vbNewLine & _
                "from 150 RPM to 1800 RPM."
        Generic.RichTextBox1.Width = 152
        Generic.RichTextBox1.Height = 182
        Generic.Width = Generic.RichTextBox1.Location.X + Generic.RichTextBox1.Width + 12 + 5
        Generic.Height = 32 + Generic.RichTextBox1.Location.Y + Generic.RichTextBox1.Height + 12 - 10
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()
    End Sub

    Private Sub Help_Tabs_AirCycle_OverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Tabs_AirCycle_OverviewToolStripMenuItem.Click
        Overview_Air_Cycle.Show()
        Overview_Air_Cycle.Focus()
    End Sub

    Private Sub AutoModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoModeToolStripMenuItem.Click
        Auto_Mode.Show()
        Auto_Mode.Focus()
    End Sub

    Private Sub FixedModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixedModeToolStripMenuItem.Click
        Generic.Text = "Fixed Mode"
        Generic.lblMessage.Visible = False
        Generic.RichTextBox1.Rtf = _
               "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbNewLine & _
                "\viewkind4\uc1\pard\f0\fs17 \b\i Fixed Mode \i0\b0 circulates air based on\par" & vbNewLine & _
                "a pre-determined schedule. Simply\par" & vbNewLine & _
                "check the radio button next to \i Fixed\par" & vbNewLine & _
                "Mode \i0 at the bottom of the \i Air Cycle\i0\par" & vbNewLine & _
                "tab to engage the Mode, then\par" & vbNewLine & _
                "complete the sentence, ""Run ""____""\par" & vbNewLine & _
                "minutes every ""____"" hours by\par" & vbNewLine & _
                "entering values into the two fields\par" & vbNewLine & _
                "available. This will bring on the unit\par" & vbNewLine & _
                "at \i Fan \i0 speed for the specified amount\par" & vbNewLine & _
                "of time, at the specified frequency.\par" & vbNewLine & _
                "This mode can be used to reduce the\par" & vbNewLine & _
                "likelihood of condensation in unused\par" & vbNewLine & _
                "ductwork during the winter months, or\par" & vbNewLine & _
                "to promote more uniform air\par" & vbNewLine & _
                "temperatures throughout the home.\par" & vbNewLine & _
                "The recommended default is 10\par" & vbNewLine & _
                "minutes every 8 hours. The minutes\par" & vbNewLine & _
                "must be between 1 and 60. The\par" & vbNewLine & _
                "hours must be between 1 and 24."
        Generic.RichTextBox1.Width = 185
        Generic.RichTextBox1.Height = 260
        Generic.Width = Generic.RichTextBox1.Location.X + Generic.RichTextBox1.Width + 12 + 5
        Generic.Height = 32 + Generic.RichTextBox1.Location.Y + Generic.RichTextBox1.Height + 12 - 10
        Generic.OKButton.Visible = False
        Generic.Show()
        Generic.Focus()
    End Sub

    Private Sub Help_Menus_OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Menus_OptionsToolStripMenuItem.Click
        Options.Show()
        Options.Focus()
    End Sub
End Class
