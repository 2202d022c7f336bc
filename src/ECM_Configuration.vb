<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    'Windows Form Designer generated code
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RequestedSpeedLimitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help_Tabs_AirCycle_OverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FixedModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwitchesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picSpinning As System.Windows.Forms.PictureBox
    Friend WithEvents TroubleshootingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LEDErrorCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These fields start at their language defaults until code assigns them. Byte and UShort
    ''' fields start at 0 and Boolean fields at False. Arrays, String and object references start at
    ''' Nothing.
    ''' </summary>
    Private menusOpen As OpenMenus
    Private window As Watch
    ''' <summary>
    ''' Byte fields hold only 0 to 255. With VB's default integer overflow checking, storing a
    ''' result above 255 or below 0 raises OverflowException instead of wrapping.
    ''' </summary>
    Private lastWorking As Byte
    Private prevlastWorking As Byte
    ''' <summary>
    ''' portList stays Nothing until an array is assigned. Indexing it or reading its Length before
    ''' then throws NullReferenceException.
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
    Private re5ult As Byte
    ''' <summary>
    ''' oldInput is Nothing until assigned as well. Any comparison against its elements must happen
    ''' after an array has been stored here.
    ''' </summary>
    Private oldInput As Byte()
    Private causeOfError As Byte
    ''' <summary>
    ''' verifyValue starts as Nothing, not an empty string. Calling a String method on it before it
    ''' is assigned throws NullReferenceException.
    ''' </summary>
    Private verifyValue As String
    Private master As Boolean
    ''' <summary>
    ''' firstTime starts False like every Boolean field here. It reads True only after code sets it,
    ''' whatever the name suggests.
    ''' </summary>
    Private firstTime As Boolean
    Private foundComm As Boolean
    Private occupancyShown As Boolean
    Private debug As Boolean
    ''' <summary>
    ''' oldOffset and oldLength are UShort, range 0 to 65535. Arithmetic mixing them with Integer is
    ''' done as Integer. Storing a result outside that range back into either field raises
    ''' OverflowException under default overflow checking, for example 65535 + 1.
    ''' </summary>
    Private oldOffset As UShort
    Private oldLength As UShort

End Class
