Partial Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveCurrentConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadSavedConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLegend As System.Windows.Forms.Label
    Friend WithEvents lblRed As System.Windows.Forms.Label
    Friend WithEvents lblYellow As System.Windows.Forms.Label
    Friend WithEvents lbl62_2 As System.Windows.Forms.Label
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagnosticsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPerformance As System.Windows.Forms.Label
    Friend WithEvents rdoMaxComfort As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEnergySaver As System.Windows.Forms.RadioButton
    Friend WithEvents lblEnergySaver As System.Windows.Forms.Label
    Friend WithEvents chkEAC As System.Windows.Forms.CheckBox
    Friend WithEvents lblUseEAC As System.Windows.Forms.Label
    Friend WithEvents FreshAirDamperConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PowerCloseSpringOpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PowerOpenSpringCloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreshAirMonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MotorStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceLoggerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblHiStatic As System.Windows.Forms.Label
    Friend WithEvents Comm1 As Comm64.Comm
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualAirflowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocktoHiCoolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModelNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThermostatOverrideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirCycleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElectricHeaterAirflowRequirementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FactoryDefaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help_Menus_FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help_Menus_OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagnosticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help_Menus_ServiceLoggerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualSpeedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModesOfOperationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequestedAirflowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
