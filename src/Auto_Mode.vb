''' <summary>
''' Help dialog for the Auto mode settings. The designer makes it a fixed-size dialog with no
''' minimize, maximize or taskbar button, placed manually at (359, 12) so it can sit beside the main
''' window.
''' </summary>
Public NotInheritable Class Auto_Mode

    ''' <summary>
    ''' Runs on each Load of the form and assigns the RichTextBox one complete RTF document of help
    ''' text, so the shown text never depends on earlier content. The string is joined with &amp;
    ''' and line continuations, with vbCrLf between groups of control words. In its markup, the font
    ''' table declares a single font. The code \fs17 sets the size in half-points, which is 8.5 pt.
    ''' The pairs \b/\b0 and \i/\i0 switch bold and italic on and off, and \par ends a paragraph.
    ''' The codes \pard\qc and \pard\ql center the formula lines and then return to left alignment.
    ''' </summary>
    Private Sub Auto_Mode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
    
        ' Initialize the RichTextBox
        RichTextBox1.Rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbCrLf & "\viewkind4\uc1\pard\f0\fs17 \b\i Auto mode \b0\i0 circulates air based on a computer algorithm designed" & _
    " to satisfy the requirements of the \i ASHRAE 62.2 Fresh Air Ventilation \i0 st" & _
    "andard. There are two modes of operation: MaxComfort and Energy Saver. Both mo" & _
    "des require an outside air damper for full functionality.\par" & vbCrLf & "\par" & vbCrLf & "\b\i MaxComfort \b0\i0 mode is designed to bring in most, if not all, of the re" & _
    "quired fresh air into the building while the system is heating or cooling. This" & _
    " reduces temperature and humidity fluctuations created by introducing fresh air" & _
    " without conditioning it. When heating or cooling, the blower usually brings in" & _
    " more fresh air than required on a continuous basis. The software will ‘bank’" & _
    " the extra airflow so that it can shut down when they system is not heating " & _
    "or cooling. When using a fresh air damper, the maximum amount of banked airflow" & _
    " is twice the amount required in a rolling four hour time period. If there is n" & _
    "o call for heating or cooling, the fan will remain off until the ‘banked’" & _
    " airflow is depleted. Then the blower will automatically turn on at the venti" & _
    "lation rate as calculated to meet the minimum fresh air required in the same ro" & _
    "lling four hour time period. Only during prolonged periods without a call for h" & _
    "eating and cooling will the blower remain in continuous ventilation.\par" & vbCrLf & "\par" & vbCrLf & "\b\i EnergySaver \b0\i0 mode is designed to bring the exact amount of fresh air" & _
    " required for every four hour period. This minimizes the ‘load’ on the buil" & _
    "ding due to fresh air, which saves energy. At the start of each four hour perio" & _
    "d the blower will turn on, and the damper (if used) will open and remain open u" & _
    "ntil the four-hour requirement is met. The board knows the amount of fresh air " & _
    "being brought into the building at all times. The blower will only remain on fo" & _
    "r the entire four hour period if there has been no heating or cooling. Otherwis" & _
    "e, it will close the damper (if used) and not go into ventilation mode until th" & _
    "e start of the next four hour period. If a damper is not used, the system will " & _
    "bring in more fresh air than the minimum only if there is a call for heating an" & _
    "d cooling.\par" & vbCrLf & "\par" & vbCrLf & "\b\i Use EAC Relay to Close Fresh Air Damper\b0\i0 . Check this option if using " & _
    "an on/off fresh air damper. The EAC relay will not be able to be used to turn o" & _
    "n an electronic air cleaner with this checked. Select the damper operation type" & _
    " in the \i Options menu\i0 .\par" & vbCrLf & "\par" & vbCrLf & "Each of the preceding modes requires the user to enter some information in or" & _
    "der for the algorithm to work properly.\par" & vbCrLf & "\par" & vbCrLf & "(1) \i Area of Home (required) \i0 – Enter the area of the home to be" & _
    " conditioned.\par" & vbCrLf & "\par" & vbCrLf & "(2) \i Number of bedrooms (required) \i0 – Enter the number of bedrooms in the hom" & _
    "e. Other rooms do not need to be counted.\par" & vbCrLf & "\par" & vbCrLf & "(3) \i Number of occupants (optional) \i0 – Enter the number of people wh" & _
    "o will be living in the space. The minimum allowed value is the Number of Bedro" & _
    "oms +1.\par" & vbCrLf & "\par" & vbCrLf & "(4) \i Fresh Air Desired (optional) \i0 - The entries from (1) through (3) will be u" & _
    "sed to calculate a minimum required fresh air per ASHRAE 62.2. You can enter a " & _
    "larger value if you choose, but you cannot enter a value less than the minimum." & _
    "\par" & vbCrLf & "\par" & vbCrLf & "(5) \i Fresh Air Percentage (required) \i0 – The program requires the ratio o" & _
    "f fresh air to total blower airflow as a percentage to accurately determine how" & _
    " much fresh air is being introduced. There are two methods to determine the per" & _
    "centage.\par" & vbCrLf & "\par" & vbCrLf & "\i Method 1. Measured. \i0 The best method is to measure the fresh air while ope" & _
    "rating the blower at maximum air flow (generally Hi Cool mode). The program wil" & _
    "l display the blower airflow. Measure the air velocity at the fresh air intake " & _
    "using a velocity meter. Then multiply the velocity by the size of the opening. " & _
    "This will give you the amount of fresh airflow.\par" & vbCrLf & "\par\pard\qc" & vbCrLf & "Airflow (fresh air) = Velocity x Area (fresh air intake)\par" & vbCrLf & "\par" & vbCrLf & "CFM = ft/min x ft² or  m³/s = m/s x m²\par" & vbCrLf & "\par" & vbCrLf & "Percent (fresh air) = Airflow (fresh air) ÷ Airflow (blower) x 100\par" & vbCrLf & "\pard\ql\par" & vbCrLf & "\i Method 2. Calculated. \i0 Comparing the ratio of the area of the fresh air in" & _
    "take to the area of the supply has been found to be an inaccurate method of det" & _
    "ermining the percentage of fresh air entering the system, and should only be us" & _
    "ed if the first method is not possible. A safety factor is encouraged to ensure" & _
    " an adequate amount of fresh air is brought in.\par" & vbCrLf & "\pard\qc\par" & vbCrLf & "Percent (fresh air) = Area (fresh air intake) ÷ Area (return air duct)" & vbCrLf & "}" & vbCrLf
    End Sub

    ''' <summary>
    ''' Closes the dialog. The method has no Handles clause, so it runs only when a handler is
    ''' attached to it with AddHandler or by the designer.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Under Windows Forms rules, a form opened with ShowDialog is hidden rather than disposed
        ' by Close, so the caller can still read it afterwards. A form opened with Show is
        ' disposed.
        Me.Close()
    End Sub
    
End Class
