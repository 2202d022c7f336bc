' Shows a help index of the program's menus and help screens in the shared Generic form. The click
' handler sets the form's title, fills its rich text box with an RTF list, sizes the box, then
' sizes the form around it and shows it. A nested class holds two public Boolean flags, named for
' the about and generic forms.
Imports System.IO.File
Imports System.IO.Path
Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Math


Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

#Region " Top Level Menu "

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        ' Generic is reused for other help text, so its caption and message label are reset on
        ' each open.
        Generic.Text = "ECMConfig Menu Structure"
        Generic.lblMessage.Visible = False

        Dim DocumentText As String
        ' The header selects code page 1252 and one font. \fs17 is in half-points, which gives 8.5
        ' pt. \b and \b0 turn bold on and off, and \par ends each line. RTF ignores the vbCrLf
        ' breaks as text, so they only keep the source readable.
        DocumentText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}" & vbCrLf &
            "\viewkind4\uc1\pard\f0\fs17 \b Menus\b0\par" & vbCrLf &
            "\par" & vbCrLf &
            "File | Save Configuration to Laptop\par" & vbCrLf &
            "File | Load Configuration from Laptop\par" & vbCrLf &
            "File | Exit\par" & vbCrLf &
            "\par" & vbCrLf &
            "Options | Fresh Air Damper Configuration\par" & vbCrLf &
            "Options | Units\par" & vbCrLf &
            "\par" & vbCrLf &
            "Diagnostics | Fresh Air Monitor\par" & vbCrLf &
            "Diagnostics | Motor Status\par" & vbCrLf &
            "Diagnostics | Service Logger\par" & vbCrLf &
            "\par" & vbCrLf &
            "\par" & vbCrLf &
            "\b Help Screens\b0\par" & vbCrLf &
            "\par" & vbCrLf &
            "Help | About\par" & vbCrLf &
            "Help | Getting Started\par" & vbCrLf &
            "Help | Index\par" & vbCrLf &
            "\par" & vbCrLf &
            "Help | Troubleshooting | LED Error Codes\par" & vbCrLf &
            "Help | Troubleshooting | Communication Error Codes\par" & vbCrLf &
            "Help | Menus | File\par" & vbCrLf &
            "Help | Menus | Options\par" & vbCrLf &
            "Help | Menus | Diagnostics | Fresh Air Monitor\par" & vbCrLf &
            "Help | Menus | Diagnostics | Motor Status\par" & vbCrLf &
            "Help | Menus | Diagnostics | Service Logger\par" & vbCrLf &
            "\par" & vbCrLf &
            "Help | Tabs | Main | Overview\par" & vbCrLf &
            "Help | Tabs | Main | Actual Airflow\par" & vbCrLf &
            "Help | Tabs | Main | Actual Speed\par" & vbCrLf &
            "Help | Tabs | Main | Lock to Hi Cool\par" & vbCrLf &
            "Help | Tabs | Main | Model Number\par" & vbCrLf &
            "Help | Tabs | Main | Modes of Operation\par" & vbCrLf &
            "Help | Tabs | Main | Requested Airflow\par" & vbCrLf &
            "Help | Tabs | Main | Requested Speed Limit\par" & vbCrLf &
            "Help | Tabs | Main | Thermostat Override\par" & vbCrLf &
            "Help | Tabs | Air Cycle | Overview\par" & vbCrLf &
            "Help | Tabs | Air Cycle | Auto Mode\par" & vbCrLf &
            "Help | Tabs | Air Cycle | Fixed Mode\par" & vbCrLf &
            "Help | Tabs | Switches\par" & vbCrLf &
            "\par" & vbCrLf &
            "Help | Electric Heater Airflow Requirements\par" & vbCrLf &
            "Help | Factory Defaults"

        Generic.RichTextBox1.Rtf = DocumentText
        ' This fixed size fits the list; the form size below is worked out from it.
        Generic.RichTextBox1.Width = 247
        Generic.RichTextBox1.Height = 572

        ' The form is made 21 pixels wider than the box's right edge (12 + 9).
        Generic.Width = Generic.RichTextBox1.Location.X + Generic.RichTextBox1.Width + 12 + 9
        ' 32 + 12 - 10 leaves the form 34 pixels taller than the box's bottom edge.
        Generic.Height = 32 + Generic.RichTextBox1.Location.Y + Generic.RichTextBox1.Height + 12 - 10
        Generic.OKButton.Visible = False
        ' Show opens the form non-modally, and Focus then brings it to the front even if it was
        ' already open.
        Generic.Show()
        Generic.Focus()
    End Sub

#End Region

#Region " Update Forms "

    ''' <summary>
    ''' Only the field declarations appear here; this code neither sets nor reads either flag.
    ''' </summary>
    Public Class OpenMenus
        Public about As Boolean
        Public generic As Boolean
    End Class

#End Region

End Class
