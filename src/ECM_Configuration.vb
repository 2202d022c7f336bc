<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    'Windows Form Designer generated code
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each menu item is declared WithEvents, so methods in this class can bind to its events
    ''' through Handles clauses, and Friend access lets other code in the same assembly reach it.
    ''' </summary>
    Friend WithEvents RequestedSpeedLimitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help_Tabs_AirCycle_OverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FixedModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwitchesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' picSpinning is also WithEvents, so its events can be handled the same way.
    ''' </summary>
    Friend WithEvents picSpinning As System.Windows.Forms.PictureBox
    Friend WithEvents TroubleshootingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LEDErrorCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private menusOpen As OpenMenus
    Private window As Watch
    ''' <summary>
    ''' Each Byte field holds a value from 0 to 255 and starts at 0 until assigned.
    ''' </summary>
    Private lastWorking As Byte
    Private prevlastWorking As Byte
    ''' <summary>
    ''' portList stays Nothing until an array is assigned, so indexing it before then throws.
    ''' </summary>
    Private portList As Byte()
    Private lastfocus As Byte
    Private units As Byte
    Private commIndex As Byte
    Private waiting As Byte
    Private acceptAsIs As Byte
    Private timeOut As Byte
    Private verifyIndex As Byte
    Private wrongComm As Byte
    Private result As Byte
    ''' <summary>
    ''' oldInput likewise stays Nothing until an array is assigned.
    ''' </summary>
    Private oldInput As Byte()
    Private causeOfError As Byte
    Private verifyValue As String
    ''' <summary>
    ''' These Boolean flags start as False.
    ''' </summary>
    Private master As Boolean
    Private firstTime As Boolean
    Private foundComm As Boolean
    Private occupancyShown As Boolean
    Private debug As Boolean
    ''' <summary>
    ''' oldOffset and oldLength are unsigned 16-bit values, range 0 to 65535, starting at 0.
    ''' </summary>
    Private oldOffset As UShort
    Private oldLength As UShort

End Class
