''' <summary>
''' Fills a rich text box with fixed setup instructions when the form loads. The text is an RTF
''' literal assigned to the box's Rtf property, so the control turns the RTF control words into
''' bold, italic and paragraph formatting instead of showing them. The guide has eleven numbered
''' steps, split into work done with power off and work done with power on. Load also picks an
''' application title from the assembly info, in the same way as the Generic form.
''' </summary>
Public NotInheritable Class Getting_Started

    ''' <summary>
    ''' The RTF header selects code page 1252, sets font 0 to Microsoft Sans Serif and uses \fs17, a
    ''' size given in half-points, so the text shows at 8.5 points. Inside the body, \b and \b0
    ''' switch bold on and off, \i and \i0 do the same for italic, and \par ends a paragraph. The
    ''' raw line breaks of the multiline literal are ignored by RTF parsing, so a blank line in the
    ''' guide needs its own \par.
    ''' </summary>
    Private Sub Getting_Started_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Rich Text Format

		Dim applicationTitle As String

		' The title comes from the assembly's Title attribute when it is set, otherwise from the
		' assembly name with any extension stripped.
		If My.Application.Info.Title <> "" Then
			applicationTitle = My.Application.Info.Title
		Else
			applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
		End If

		' This is the rich text window. Double quote marks inside the string are doubled.

		RichTextBox1.Rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}
\viewkind4\uc1\pard\f0\fs17\b With Power OFF:\b0\par
\par
1. \i Installation\i0 . Install blower as indicated in the installation manual.\par
\par
2. \i Select model\i0 . Set the model selector switches on the SCB board to match you air handler. A chart listing the proper switch positions is located on the SCB board, as well as in Bulletin 30-039.\par
\par
3. \i Select airflow\i0 . Set the air flow switch to match the capacity of the system, or use this software to customize the airflow (see step 8). If you customize the air flow, the switch setting is ignored. For refrigeration systems, select 250 CFM per nominal ton (33 L/s per nominal kW). For chilled or hot water systems, refer to the relevant Galritec Bulletin for the correct setting.\par
\par
4. \i Options\i0 . Set other switches as necessary for your application. Refer to the ""Switches"" heading in this Help menu, and Bulletin 30-039 for further information on the function and correct position of each switch.\par
\par
\b With Power ON:\b0\par
\par
5. \i Verify Power\i0 . The LED power light should be flashing constantly. This is the ‘heartbeat’ and indicates that the board is functioning properly.\par
\par
6. \i Connect USB cable\i0 . Connect a USB cable between your computer and the USB port on the control box.\par
\par
7. \i Verify communications\i0 . You will see the error messages at the bottom of the ECMConfig interface clear as the program establishes communication with your computer. With communication established, you can now configure your system by setting the \i Requested Airflow\i0  rates for each type of thermostat call (Hi Cool, Lo Heat, etc), establish \i Speed Limits\i0 , and select the \i Units \i0 (IP or SI) that the interface will display.\par
\par
8. \i Customize air flow (optional).\i0  Set the ‘HiCool’ airflow rate first to your desired value. By default all other air flow settings are calculated as a percentage of this value. To change the airflow for other modes, first uncheck the ‘Lock to HiCool’ box on the left. The default units of measure are English Inch-Pound (IP). To display the air flow in metric (SI) units, go to the \i Options \i0 Menu, select \i Units\i0 , then select \i SI (metric)\i0 .\par
\par
9. \i Set speed limits (optional)\i0 . For zone damper systems, setting the motor speed limit will minimize air noise as zone dampers are closed. With all dampers open, set the limit slightly above the actual speed (RPM) of the blower. As dampers are closed, the blower will increase up to the limit so that its performance tracks along the fan curve. The duct pressure and airflow to the open zones will remain nearly constant. This functions like a bypass damper but is much more efficient.\par
\par
10. \i Saving\i0 . All changes are immediately saved to the board; however, we do recommend that you save your changes to your laptop for future reference or to use to setup a different blower.\par
\par
11. \i Resetting the system\i0 . If either the \i Model\i0 , \i Capacity \i0 or \i Air Cycle \i0 switches are changed while the SCB is powered, those changes will take effect only after power to the board is cycled. Any custom settings that have been programmed previously will be erased and will need to be re-entered.
}
"
	End Sub

	''' <summary>
	''' Unlike Generic, this form has no FormClosing handler, so its caption is left unchanged when
	''' it closes.
	''' </summary>
	Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

End Class
