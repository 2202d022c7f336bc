Partial Class ECM_Configuration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ECM_Configuration))
        Me.lblUnableToOpen = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.InputTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblSCB = New System.Windows.Forms.Label()
        Me.lblECMotor = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveCurrentConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadSavedConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreshAirDamperConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerCloseSpringOpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerOpenSpringCloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IPEnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SIMetricToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagnosticsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreshAirMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MotorStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceLoggerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GettingStartedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TroubleshootingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEDErrorCodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommunicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Help_Menus_FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Help_Menus_OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagnosticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Help_Menus_ServiceLoggerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OverviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualAirflowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocktoHiCoolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModesOfOperationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequestedAirflowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequestedSpeedLimitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThermostatOverrideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AirCycleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Help_Tabs_AirCycle_OverviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixedModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwitchesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElectricHeaterAirflowRequirementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FactoryDefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblCommPort = New System.Windows.Forms.Label()
        Me.CmbCommPort = New System.Windows.Forms.ComboBox()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.lblVB = New System.Windows.Forms.Label()
        Me.VerifyTimer = New System.Windows.Forms.Timer(Me.components)
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabNormal = New System.Windows.Forms.TabPage()
        Me.pnlAirCycleASHRAE = New System.Windows.Forms.Panel()
        Me.txtAirCycleASHRAE = New System.Windows.Forms.TextBox()
        Me.lblASHRAE = New System.Windows.Forms.Label()
        Me.lblAirCycleASHRAE = New System.Windows.Forms.Label()
        Me.pnl4000 = New System.Windows.Forms.Panel()
        Me.lbl4000 = New System.Windows.Forms.Label()
        Me.pnl3036 = New System.Windows.Forms.Panel()
        Me.lbl3036 = New System.Windows.Forms.Label()
        Me.pnl2430 = New System.Windows.Forms.Panel()
        Me.lbl2430 = New System.Windows.Forms.Label()
        Me.pnl3642 = New System.Windows.Forms.Panel()
        Me.lbl3642 = New System.Windows.Forms.Label()
        Me.pnl4860 = New System.Windows.Forms.Panel()
        Me.lbl4860 = New System.Windows.Forms.Label()
        Me.pnl1218 = New System.Windows.Forms.Panel()
        Me.lbl1218 = New System.Windows.Forms.Label()
        Me.lblThermostatOverride = New System.Windows.Forms.Label()
        Me.lblRequestedModel = New System.Windows.Forms.Label()
        Me.pnlE = New System.Windows.Forms.Panel()
        Me.chkManualE = New System.Windows.Forms.CheckBox()
        Me.chkLockE = New System.Windows.Forms.CheckBox()
        Me.nudRequestedE = New BlankNumericUpDown()
        Me.LblE = New System.Windows.Forms.Label()
        Me.nudRequestedLimitE = New BlankNumericUpDown()
        Me.pnlW2 = New System.Windows.Forms.Panel()
        Me.chkManualW2 = New System.Windows.Forms.CheckBox()
        Me.chkLockW2 = New System.Windows.Forms.CheckBox()
        Me.nudRequestedW2 = New BlankNumericUpDown()
        Me.LblW2 = New System.Windows.Forms.Label()
        Me.nudRequestedLimitW2 = New BlankNumericUpDown()
        Me.pnlW1 = New System.Windows.Forms.Panel()
        Me.chkManualW1 = New System.Windows.Forms.CheckBox()
        Me.chkLockW1 = New System.Windows.Forms.CheckBox()
        Me.nudRequestedW1 = New BlankNumericUpDown()
        Me.LblW1 = New System.Windows.Forms.Label()
        Me.nudRequestedLimitW1 = New BlankNumericUpDown()
        Me.pnlY2 = New System.Windows.Forms.Panel()
        Me.nudRequestedY2 = New BlankNumericUpDown()
        Me.lblDefrost = New System.Windows.Forms.Label()
        Me.chkManualY2 = New System.Windows.Forms.CheckBox()
        Me.LblY2 = New System.Windows.Forms.Label()
        Me.nudRequestedLimitY2 = New BlankNumericUpDown()
        Me.pnlY1 = New System.Windows.Forms.Panel()
        Me.chkManualY1 = New System.Windows.Forms.CheckBox()
        Me.chkLockY1 = New System.Windows.Forms.CheckBox()
        Me.nudRequestedY1 = New BlankNumericUpDown()
        Me.LblY1 = New System.Windows.Forms.Label()
        Me.nudRequestedLimitY1 = New BlankNumericUpDown()
        Me.pnlG = New System.Windows.Forms.Panel()
        Me.chkManualG = New System.Windows.Forms.CheckBox()
        Me.chkLockG = New System.Windows.Forms.CheckBox()
        Me.nudRequestedG = New BlankNumericUpDown()
        Me.nudRequestedLimitG = New BlankNumericUpDown()
        Me.LblG = New System.Windows.Forms.Label()
        Me.lblRequestedCFM = New System.Windows.Forms.Label()
        Me.lblRequestedLimit = New System.Windows.Forms.Label()
        Me.txtActualSpeed = New System.Windows.Forms.TextBox()
        Me.txtActualCFM = New System.Windows.Forms.TextBox()
        Me.lblRPM = New System.Windows.Forms.Label()
        Me.lblActualSpeed = New System.Windows.Forms.Label()
        Me.lblLock = New System.Windows.Forms.Label()
        Me.lblActualCFM = New System.Windows.Forms.Label()
        Me.lblActualAirflow = New System.Windows.Forms.Label()
        Me.tabAirCycle = New System.Windows.Forms.TabPage()
        Me.rdoASHRAE = New System.Windows.Forms.RadioButton()
        Me.rdoFixedMode = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkEAC = New System.Windows.Forms.CheckBox()
        Me.lblUseEAC = New System.Windows.Forms.Label()
        Me.lblEnergySaver = New System.Windows.Forms.Label()
        Me.rdoMaxComfort = New System.Windows.Forms.RadioButton()
        Me.rdoEnergySaver = New System.Windows.Forms.RadioButton()
        Me.lblPerformance = New System.Windows.Forms.Label()
        Me.lbl62_2 = New System.Windows.Forms.Label()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.lblParenthesis = New System.Windows.Forms.Label()
        Me.lblResidential = New System.Windows.Forms.Label()
        Me.txtMinimumOccupants = New System.Windows.Forms.TextBox()
        Me.lblDisabled = New System.Windows.Forms.Label()
        Me.nudActualFreshAir = New BlankNumericUpDown()
        Me.txtAutoModeFlowRate = New System.Windows.Forms.TextBox()
        Me.lblAutoModeFlowRate = New System.Windows.Forms.Label()
        Me.lblAutoCFM = New System.Windows.Forms.Label()
        Me.lblDesiredCFM = New System.Windows.Forms.Label()
        Me.nudSquareFeet = New BlankNumericUpDown()
        Me.lblActualFreshAir = New System.Windows.Forms.Label()
        Me.lblMinimumCFM = New System.Windows.Forms.Label()
        Me.txtMinimumCFM = New System.Windows.Forms.TextBox()
        Me.lblMaxComfort = New System.Windows.Forms.Label()
        Me.lblSquareFeet = New System.Windows.Forms.Label()
        Me.lblNumberOfOccupants = New System.Windows.Forms.Label()
        Me.lblBuildingSize = New System.Windows.Forms.Label()
        Me.nudOccupants = New BlankNumericUpDown()
        Me.nudBedroom = New BlankNumericUpDown()
        Me.lblFreshAir = New System.Windows.Forms.Label()
        Me.nudFreshAir = New BlankNumericUpDown()
        Me.lblBedroom = New System.Windows.Forms.Label()
        Me.lblFreshAirPercent = New System.Windows.Forms.Label()
        Me.lblMinimumOccupants = New System.Windows.Forms.Label()
        Me.lblApproval = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblFixedCFM = New System.Windows.Forms.Label()
        Me.lblFanFlow = New System.Windows.Forms.Label()
        Me.txtFanCFM = New System.Windows.Forms.TextBox()
        Me.lblHoursDuration = New System.Windows.Forms.Label()
        Me.lblEvery = New System.Windows.Forms.Label()
        Me.nudDuration = New BlankNumericUpDown()
        Me.lblMinutesPeriod = New System.Windows.Forms.Label()
        Me.lblRun = New System.Windows.Forms.Label()
        Me.nudPeriod = New BlankNumericUpDown()
        Me.tabSwitches = New System.Windows.Forms.TabPage()
        Me.lblRed = New System.Windows.Forms.Label()
        Me.lblYellow = New System.Windows.Forms.Label()
        Me.lblLegend = New System.Windows.Forms.Label()
        Me.picSwitchRight = New System.Windows.Forms.PictureBox()
        Me.picSwitchLeft = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pnlRevValve_B = New System.Windows.Forms.Panel()
        Me.lblRevValve_B = New System.Windows.Forms.Label()
        Me.pnlRevValve_O = New System.Windows.Forms.Panel()
        Me.lblRevValve_O = New System.Windows.Forms.Label()
        Me.pnlAux_Off = New System.Windows.Forms.Panel()
        Me.lblAux_Off = New System.Windows.Forms.Label()
        Me.pnlAux_On = New System.Windows.Forms.Panel()
        Me.lblAux_On = New System.Windows.Forms.Label()
        Me.pnlHumSpd_Lo = New System.Windows.Forms.Panel()
        Me.lblHumSpd_Lo = New System.Windows.Forms.Label()
        Me.pnlHumSpd_Hi = New System.Windows.Forms.Panel()
        Me.lblHumSpd_Hi = New System.Windows.Forms.Label()
        Me.pnlAirCycle_Off = New System.Windows.Forms.Panel()
        Me.lblAirCycle_Off = New System.Windows.Forms.Label()
        Me.pnlAirCycle_On = New System.Windows.Forms.Panel()
        Me.lblAirCycle_On = New System.Windows.Forms.Label()
        Me.pnlCapacity_Lo = New System.Windows.Forms.Panel()
        Me.lblCapacity_Lo = New System.Windows.Forms.Label()
        Me.pnlCapacity_Hi = New System.Windows.Forms.Panel()
        Me.lblCapacity_Hi = New System.Windows.Forms.Label()
        Me.pnlPotableWater_Off = New System.Windows.Forms.Panel()
        Me.lblPotableWater_Off = New System.Windows.Forms.Label()
        Me.pnlPotableWater_On = New System.Windows.Forms.Panel()
        Me.lblPotableWater_On = New System.Windows.Forms.Label()
        Me.pnlFollower = New System.Windows.Forms.Panel()
        Me.lblFollower = New System.Windows.Forms.Label()
        Me.pnlLeader = New System.Windows.Forms.Panel()
        Me.lblLeader = New System.Windows.Forms.Label()
        Me.pnlBoiler_Primary = New System.Windows.Forms.Panel()
        Me.lblBoiler_Primary = New System.Windows.Forms.Label()
        Me.pnlBoiler_E = New System.Windows.Forms.Panel()
        Me.lblBoiler_E = New System.Windows.Forms.Label()
        Me.pnl24304860 = New System.Windows.Forms.Panel()
        Me.lbl24304860 = New System.Windows.Forms.Label()
        Me.pnl12183642 = New System.Windows.Forms.Panel()
        Me.lbl12183642 = New System.Windows.Forms.Label()
        Me.lblCurrentSetting = New System.Windows.Forms.Label()
        Me.picRevValve = New System.Windows.Forms.PictureBox()
        Me.picChiller = New System.Windows.Forms.PictureBox()
        Me.lblSwitch = New System.Windows.Forms.Label()
        Me.picHumSpd = New System.Windows.Forms.PictureBox()
        Me.picBoiler = New System.Windows.Forms.PictureBox()
        Me.lblRevValve = New System.Windows.Forms.Label()
        Me.lblAirCycle = New System.Windows.Forms.Label()
        Me.picPotWater = New System.Windows.Forms.PictureBox()
        Me.lblHumSpd = New System.Windows.Forms.Label()
        Me.picCapacity = New System.Windows.Forms.PictureBox()
        Me.lblAux = New System.Windows.Forms.Label()
        Me.picAux = New System.Windows.Forms.PictureBox()
        Me.picModel = New System.Windows.Forms.PictureBox()
        Me.lblCapacity = New System.Windows.Forms.Label()
        Me.picAirCycle = New System.Windows.Forms.PictureBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblBoilerPriority = New System.Windows.Forms.Label()
        Me.lblChiller = New System.Windows.Forms.Label()
        Me.lblPotableWater = New System.Windows.Forms.Label()
        Me.lblHiStatic = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.picRight = New System.Windows.Forms.PictureBox()
        Me.picLeft = New System.Windows.Forms.PictureBox()
        Me.picDown = New System.Windows.Forms.PictureBox()
        Me.picX_horizontal = New System.Windows.Forms.PictureBox()
        Me.picX_vertical = New System.Windows.Forms.PictureBox()
        Me.picVertical_Stop = New System.Windows.Forms.PictureBox()
        Me.picHorizontal_Stop = New System.Windows.Forms.PictureBox()
        Me.picHorizontal_Left = New System.Windows.Forms.PictureBox()
        Me.picHorizontal_Right = New System.Windows.Forms.PictureBox()
        Me.picVertical_Down = New System.Windows.Forms.PictureBox()
        Me.picUSB = New System.Windows.Forms.PictureBox()
        Me.lblErrorMessage = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblInput0 = New System.Windows.Forms.Label()
        Me.lblOldInput = New System.Windows.Forms.Label()
        Me.lblInput1 = New System.Windows.Forms.Label()
        Me.lblInput2 = New System.Windows.Forms.Label()
        Me.lblInput3 = New System.Windows.Forms.Label()
        Me.lblTimeOut = New System.Windows.Forms.Label()
        Me.lblAcceptAsIs = New System.Windows.Forms.Label()
        Me.lblVersionNumber = New System.Windows.Forms.Label()
        Me.Comm1 = New Comm64.Comm()
        Me.picSpinning = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabNormal.SuspendLayout()
        Me.pnlAirCycleASHRAE.SuspendLayout()
        Me.pnl4000.SuspendLayout()
        Me.pnl3036.SuspendLayout()
        Me.pnl2430.SuspendLayout()
        Me.pnl3642.SuspendLayout()
        Me.pnl4860.SuspendLayout()
        Me.pnl1218.SuspendLayout()
        Me.pnlE.SuspendLayout()
        CType(Me.nudRequestedE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRequestedLimitE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlW2.SuspendLayout()
        CType(Me.nudRequestedW2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRequestedLimitW2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlW1.SuspendLayout()
        CType(Me.nudRequestedW1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRequestedLimitW1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlY2.SuspendLayout()
        CType(Me.nudRequestedY2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRequestedLimitY2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlY1.SuspendLayout()
        CType(Me.nudRequestedY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRequestedLimitY1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlG.SuspendLayout()
        CType(Me.nudRequestedG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRequestedLimitG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAirCycle.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nudActualFreshAir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSquareFeet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOccupants, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBedroom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFreshAir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSwitches.SuspendLayout()
        CType(Me.picSwitchRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwitchLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.pnlRevValve_B.SuspendLayout()
        Me.pnlRevValve_O.SuspendLayout()
        Me.pnlAux_Off.SuspendLayout()
        Me.pnlAux_On.SuspendLayout()
        Me.pnlHumSpd_Lo.SuspendLayout()
        Me.pnlHumSpd_Hi.SuspendLayout()
        Me.pnlAirCycle_Off.SuspendLayout()
        Me.pnlAirCycle_On.SuspendLayout()
        Me.pnlCapacity_Lo.SuspendLayout()
        Me.pnlCapacity_Hi.SuspendLayout()
        Me.pnlPotableWater_Off.SuspendLayout()
        Me.pnlPotableWater_On.SuspendLayout()
        Me.pnlFollower.SuspendLayout()
        Me.pnlLeader.SuspendLayout()
        Me.pnlBoiler_Primary.SuspendLayout()
        Me.pnlBoiler_E.SuspendLayout()
        Me.pnl24304860.SuspendLayout()
        Me.pnl12183642.SuspendLayout()
        CType(Me.picRevValve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChiller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHumSpd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoiler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPotWater, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCapacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAirCycle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX_horizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX_vertical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVertical_Stop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHorizontal_Stop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHorizontal_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHorizontal_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVertical_Down, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpinning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUnableToOpen
        '
        Me.lblUnableToOpen.AutoSize = True
        Me.lblUnableToOpen.ForeColor = System.Drawing.Color.Red
        Me.lblUnableToOpen.Location = New System.Drawing.Point(172, 564)
        Me.lblUnableToOpen.Name = "lblUnableToOpen"
        Me.lblUnableToOpen.Size = New System.Drawing.Size(148, 13)
        Me.lblUnableToOpen.TabIndex = 162
        Me.lblUnableToOpen.Text = "Unable to open computer port"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(305, 79)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 145
        Me.PictureBox1.TabStop = False
        '
        'InputTimer
        '
        Me.InputTimer.Enabled = True
        Me.InputTimer.Interval = 5000
        '
        'lblSCB
        '
        Me.lblSCB.AutoSize = True
        Me.lblSCB.ForeColor = System.Drawing.Color.Green
        Me.lblSCB.Location = New System.Drawing.Point(154, 550)
        Me.lblSCB.Name = "lblSCB"
        Me.lblSCB.Size = New System.Drawing.Size(25, 13)
        Me.lblSCB.TabIndex = 178
        Me.lblSCB.Text = "Yes"
        '
        'lblECMotor
        '
        Me.lblECMotor.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblECMotor.AutoSize = True
        Me.lblECMotor.ForeColor = System.Drawing.Color.Green
        Me.lblECMotor.Location = New System.Drawing.Point(93, 517)
        Me.lblECMotor.Name = "lblECMotor"
        Me.lblECMotor.Size = New System.Drawing.Size(25, 13)
        Me.lblECMotor.TabIndex = 179
        Me.lblECMotor.Text = "Yes"
        Me.lblECMotor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.DiagnosticsToolStripMenuItem1, Me.HelpToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(329, 24)
        Me.MenuStrip1.TabIndex = 180
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveCurrentConfigurationToolStripMenuItem, Me.LoadSavedConfigurationToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveCurrentConfigurationToolStripMenuItem
        '
        Me.SaveCurrentConfigurationToolStripMenuItem.Name = "SaveCurrentConfigurationToolStripMenuItem"
        Me.SaveCurrentConfigurationToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SaveCurrentConfigurationToolStripMenuItem.Text = "Save Configuration to Laptop"
        '
        'LoadSavedConfigurationToolStripMenuItem
        '
        Me.LoadSavedConfigurationToolStripMenuItem.Name = "LoadSavedConfigurationToolStripMenuItem"
        Me.LoadSavedConfigurationToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.LoadSavedConfigurationToolStripMenuItem.Text = "Load Configuration from Laptop"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FreshAirDamperConfigurationToolStripMenuItem, Me.UnitsToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'FreshAirDamperConfigurationToolStripMenuItem
        '
        Me.FreshAirDamperConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PowerCloseSpringOpenToolStripMenuItem, Me.PowerOpenSpringCloseToolStripMenuItem})
        Me.FreshAirDamperConfigurationToolStripMenuItem.Name = "FreshAirDamperConfigurationToolStripMenuItem"
        Me.FreshAirDamperConfigurationToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.FreshAirDamperConfigurationToolStripMenuItem.Text = "Fresh Air Damper Configuration"
        '
        'PowerCloseSpringOpenToolStripMenuItem
        '
        Me.PowerCloseSpringOpenToolStripMenuItem.Checked = True
        Me.PowerCloseSpringOpenToolStripMenuItem.CheckOnClick = True
        Me.PowerCloseSpringOpenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PowerCloseSpringOpenToolStripMenuItem.Name = "PowerCloseSpringOpenToolStripMenuItem"
        Me.PowerCloseSpringOpenToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PowerCloseSpringOpenToolStripMenuItem.Text = "Power Open, Spring Close"
        '
        'PowerOpenSpringCloseToolStripMenuItem
        '
        Me.PowerOpenSpringCloseToolStripMenuItem.CheckOnClick = True
        Me.PowerOpenSpringCloseToolStripMenuItem.Name = "PowerOpenSpringCloseToolStripMenuItem"
        Me.PowerOpenSpringCloseToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PowerOpenSpringCloseToolStripMenuItem.Text = "Power Close, Spring Open"
        '
        'UnitsToolStripMenuItem
        '
        Me.UnitsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IPEnglishToolStripMenuItem, Me.SIMetricToolStripMenuItem})
        Me.UnitsToolStripMenuItem.Name = "UnitsToolStripMenuItem"
        Me.UnitsToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.UnitsToolStripMenuItem.Text = "Units"
        '
        'IPEnglishToolStripMenuItem
        '
        Me.IPEnglishToolStripMenuItem.Checked = True
        Me.IPEnglishToolStripMenuItem.CheckOnClick = True
        Me.IPEnglishToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IPEnglishToolStripMenuItem.Name = "IPEnglishToolStripMenuItem"
        Me.IPEnglishToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.IPEnglishToolStripMenuItem.Text = "IP (English)"
        '
        'SIMetricToolStripMenuItem
        '
        Me.SIMetricToolStripMenuItem.CheckOnClick = True
        Me.SIMetricToolStripMenuItem.Name = "SIMetricToolStripMenuItem"
        Me.SIMetricToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.SIMetricToolStripMenuItem.Text = "SI (Metric)"
        '
        'DiagnosticsToolStripMenuItem1
        '
        Me.DiagnosticsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FreshAirMonitorToolStripMenuItem, Me.MotorStatusToolStripMenuItem, Me.ServiceLoggerToolStripMenuItem})
        Me.DiagnosticsToolStripMenuItem1.Name = "DiagnosticsToolStripMenuItem1"
        Me.DiagnosticsToolStripMenuItem1.Size = New System.Drawing.Size(73, 20)
        Me.DiagnosticsToolStripMenuItem1.Text = "Diagnostics"
        '
        'FreshAirMonitorToolStripMenuItem
        '
        Me.FreshAirMonitorToolStripMenuItem.Name = "FreshAirMonitorToolStripMenuItem"
        Me.FreshAirMonitorToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.FreshAirMonitorToolStripMenuItem.Text = "Fresh Air Monitor"
        '
        'MotorStatusToolStripMenuItem
        '
        Me.MotorStatusToolStripMenuItem.Name = "MotorStatusToolStripMenuItem"
        Me.MotorStatusToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.MotorStatusToolStripMenuItem.Text = "Motor Status"
        '
        'ServiceLoggerToolStripMenuItem
        '
        Me.ServiceLoggerToolStripMenuItem.Name = "ServiceLoggerToolStripMenuItem"
        Me.ServiceLoggerToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ServiceLoggerToolStripMenuItem.Text = "Service Logger"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem1, Me.GettingStartedToolStripMenuItem, Me.IndexToolStripMenuItem, Me.ToolStripSeparator1, Me.TroubleshootingToolStripMenuItem, Me.MenusToolStripMenuItem, Me.TabsToolStripMenuItem, Me.ElectricHeaterAirflowRequirementsToolStripMenuItem, Me.FactoryDefaultsToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'GettingStartedToolStripMenuItem
        '
        Me.GettingStartedToolStripMenuItem.Name = "GettingStartedToolStripMenuItem"
        Me.GettingStartedToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.GettingStartedToolStripMenuItem.Text = "Getting Started"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.IndexToolStripMenuItem.Text = "Index"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(246, 6)
        '
        'TroubleshootingToolStripMenuItem
        '
        Me.TroubleshootingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LEDErrorCodesToolStripMenuItem, Me.CommunicationToolStripMenuItem})
        Me.TroubleshootingToolStripMenuItem.Name = "TroubleshootingToolStripMenuItem"
        Me.TroubleshootingToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.TroubleshootingToolStripMenuItem.Text = "Troubleshooting"
        '
        'LEDErrorCodesToolStripMenuItem
        '
        Me.LEDErrorCodesToolStripMenuItem.Name = "LEDErrorCodesToolStripMenuItem"
        Me.LEDErrorCodesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.LEDErrorCodesToolStripMenuItem.Text = "LED Error Codes"
        '
        'CommunicationToolStripMenuItem
        '
        Me.CommunicationToolStripMenuItem.Name = "CommunicationToolStripMenuItem"
        Me.CommunicationToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CommunicationToolStripMenuItem.Text = "Communication Error Codes"
        '
        'MenusToolStripMenuItem
        '
        Me.MenusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Help_Menus_FileToolStripMenuItem, Me.Help_Menus_OptionsToolStripMenuItem, Me.DiagnosticsToolStripMenuItem})
        Me.MenusToolStripMenuItem.Name = "MenusToolStripMenuItem"
        Me.MenusToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.MenusToolStripMenuItem.Text = "Menus"
        '
        'Help_Menus_FileToolStripMenuItem
        '
        Me.Help_Menus_FileToolStripMenuItem.Name = "Help_Menus_FileToolStripMenuItem"
        Me.Help_Menus_FileToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.Help_Menus_FileToolStripMenuItem.Text = "File"
        '
        'Help_Menus_OptionsToolStripMenuItem
        '
        Me.Help_Menus_OptionsToolStripMenuItem.Name = "Help_Menus_OptionsToolStripMenuItem"
        Me.Help_Menus_OptionsToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.Help_Menus_OptionsToolStripMenuItem.Text = "Options"
        '
        'DiagnosticsToolStripMenuItem
        '
        Me.DiagnosticsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem, Me.Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem, Me.Help_Menus_ServiceLoggerToolStripMenuItem})
        Me.DiagnosticsToolStripMenuItem.Name = "DiagnosticsToolStripMenuItem"
        Me.DiagnosticsToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.DiagnosticsToolStripMenuItem.Text = "Diagnostics"
        '
        'Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem
        '
        Me.Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem.Name = "Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem"
        Me.Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.Help_Menus_Diagnostics_FreshAirMonitorToolStripMenuItem.Text = "Fresh Air Monitor"
        '
        'Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem
        '
        Me.Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem.Name = "Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem"
        Me.Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.Help_Menus_File_Diagnostics_MotorStatusToolStripMenuItem.Text = "Motor Status"
        '
        'Help_Menus_ServiceLoggerToolStripMenuItem
        '
        Me.Help_Menus_ServiceLoggerToolStripMenuItem.Name = "Help_Menus_ServiceLoggerToolStripMenuItem"
        Me.Help_Menus_ServiceLoggerToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.Help_Menus_ServiceLoggerToolStripMenuItem.Text = "Service Logger"
        '
        'TabsToolStripMenuItem
        '
        Me.TabsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainToolStripMenuItem, Me.AirCycleToolStripMenuItem, Me.SwitchesToolStripMenuItem})
        Me.TabsToolStripMenuItem.Name = "TabsToolStripMenuItem"
        Me.TabsToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.TabsToolStripMenuItem.Text = "Tabs"
        '
        'MainToolStripMenuItem
        '
        Me.MainToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OverviewToolStripMenuItem, Me.ActualAirflowToolStripMenuItem, Me.ActualSpeedToolStripMenuItem, Me.LocktoHiCoolToolStripMenuItem, Me.ModelNumberToolStripMenuItem, Me.ModesOfOperationToolStripMenuItem, Me.RequestedAirflowToolStripMenuItem, Me.RequestedSpeedLimitToolStripMenuItem, Me.ThermostatOverrideToolStripMenuItem})
        Me.MainToolStripMenuItem.Name = "MainToolStripMenuItem"
        Me.MainToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.MainToolStripMenuItem.Text = "Main"
        '
        'OverviewToolStripMenuItem
        '
        Me.OverviewToolStripMenuItem.Name = "OverviewToolStripMenuItem"
        Me.OverviewToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.OverviewToolStripMenuItem.Text = "Overview"
        '
        'ActualAirflowToolStripMenuItem
        '
        Me.ActualAirflowToolStripMenuItem.Name = "ActualAirflowToolStripMenuItem"
        Me.ActualAirflowToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ActualAirflowToolStripMenuItem.Text = "Actual Airflow"
        '
        'ActualSpeedToolStripMenuItem
        '
        Me.ActualSpeedToolStripMenuItem.Name = "ActualSpeedToolStripMenuItem"
        Me.ActualSpeedToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ActualSpeedToolStripMenuItem.Text = "Actual Speed"
        '
        'LocktoHiCoolToolStripMenuItem
        '
        Me.LocktoHiCoolToolStripMenuItem.Name = "LocktoHiCoolToolStripMenuItem"
        Me.LocktoHiCoolToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.LocktoHiCoolToolStripMenuItem.Text = "Lock to HiCool"
        '
        'ModelNumberToolStripMenuItem
        '
        Me.ModelNumberToolStripMenuItem.Name = "ModelNumberToolStripMenuItem"
        Me.ModelNumberToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ModelNumberToolStripMenuItem.Text = "Model Number"
        '
        'ModesOfOperationToolStripMenuItem
        '
        Me.ModesOfOperationToolStripMenuItem.Name = "ModesOfOperationToolStripMenuItem"
        Me.ModesOfOperationToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ModesOfOperationToolStripMenuItem.Text = "Modes of Operation"
        '
        'RequestedAirflowToolStripMenuItem
        '
        Me.RequestedAirflowToolStripMenuItem.Name = "RequestedAirflowToolStripMenuItem"
        Me.RequestedAirflowToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.RequestedAirflowToolStripMenuItem.Text = "Requested Airflow"
        '
        'RequestedSpeedLimitToolStripMenuItem
        '
        Me.RequestedSpeedLimitToolStripMenuItem.Name = "RequestedSpeedLimitToolStripMenuItem"
        Me.RequestedSpeedLimitToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.RequestedSpeedLimitToolStripMenuItem.Text = "Requested Speed Limit"
        '
        'ThermostatOverrideToolStripMenuItem
        '
        Me.ThermostatOverrideToolStripMenuItem.Name = "ThermostatOverrideToolStripMenuItem"
        Me.ThermostatOverrideToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ThermostatOverrideToolStripMenuItem.Text = "Thermostat Override"
        '
        'AirCycleToolStripMenuItem
        '
        Me.AirCycleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Help_Tabs_AirCycle_OverviewToolStripMenuItem, Me.AutoModeToolStripMenuItem, Me.FixedModeToolStripMenuItem})
        Me.AirCycleToolStripMenuItem.Name = "AirCycleToolStripMenuItem"
        Me.AirCycleToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AirCycleToolStripMenuItem.Text = "Air Cycle"
        '
        'Help_Tabs_AirCycle_OverviewToolStripMenuItem
        '
        Me.Help_Tabs_AirCycle_OverviewToolStripMenuItem.Name = "Help_Tabs_AirCycle_OverviewToolStripMenuItem"
        Me.Help_Tabs_AirCycle_OverviewToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.Help_Tabs_AirCycle_OverviewToolStripMenuItem.Text = "Overview"
        '
        'AutoModeToolStripMenuItem
        '
        Me.AutoModeToolStripMenuItem.Name = "AutoModeToolStripMenuItem"
        Me.AutoModeToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.AutoModeToolStripMenuItem.Text = "Auto Mode"
        '
        'FixedModeToolStripMenuItem
        '
        Me.FixedModeToolStripMenuItem.Name = "FixedModeToolStripMenuItem"
        Me.FixedModeToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.FixedModeToolStripMenuItem.Text = "Fixed Mode"
        '
        'SwitchesToolStripMenuItem
        '
        Me.SwitchesToolStripMenuItem.Name = "SwitchesToolStripMenuItem"
        Me.SwitchesToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.SwitchesToolStripMenuItem.Text = "Switches"
        '
        'ElectricHeaterAirflowRequirementsToolStripMenuItem
        '
        Me.ElectricHeaterAirflowRequirementsToolStripMenuItem.Name = "ElectricHeaterAirflowRequirementsToolStripMenuItem"
        Me.ElectricHeaterAirflowRequirementsToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ElectricHeaterAirflowRequirementsToolStripMenuItem.Text = "Electric Heater Airflow Requirements"
        '
        'FactoryDefaultsToolStripMenuItem
        '
        Me.FactoryDefaultsToolStripMenuItem.Name = "FactoryDefaultsToolStripMenuItem"
        Me.FactoryDefaultsToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.FactoryDefaultsToolStripMenuItem.Text = "Factory Defaults"
        '
        'lblCommPort
        '
        Me.lblCommPort.AutoSize = True
        Me.lblCommPort.Location = New System.Drawing.Point(221, 485)
        Me.lblCommPort.Name = "lblCommPort"
        Me.lblCommPort.Size = New System.Drawing.Size(55, 13)
        Me.lblCommPort.TabIndex = 183
        Me.lblCommPort.Text = "CommPort"
        Me.lblCommPort.Visible = False
        '
        'CmbCommPort
        '
        Me.CmbCommPort.FormattingEnabled = True
        Me.CmbCommPort.Location = New System.Drawing.Point(282, 482)
        Me.CmbCommPort.MaxLength = 2
        Me.CmbCommPort.Name = "CmbCommPort"
        Me.CmbCommPort.Size = New System.Drawing.Size(35, 21)
        Me.CmbCommPort.TabIndex = 184
        Me.CmbCommPort.Visible = False
        '
        'dlgOpen
        '
        Me.dlgOpen.DefaultExt = "txt"
        Me.dlgOpen.FileName = "settings.txt"
        Me.dlgOpen.Filter = "txt files (*.txt)|*.txt"
        Me.dlgOpen.SupportMultiDottedExtensions = True
        Me.dlgOpen.Title = "Select the settings file"
        '
        'lblVB
        '
        Me.lblVB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVB.AutoSize = True
        Me.lblVB.ForeColor = System.Drawing.Color.Green
        Me.lblVB.Location = New System.Drawing.Point(211, 518)
        Me.lblVB.Name = "lblVB"
        Me.lblVB.Size = New System.Drawing.Size(25, 13)
        Me.lblVB.TabIndex = 195
        Me.lblVB.Text = "Yes"
        Me.lblVB.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VerifyTimer
        '
        Me.VerifyTimer.Enabled = True
        Me.VerifyTimer.Interval = 5000
        '
        'dlgSave
        '
        Me.dlgSave.DefaultExt = "txt"
        Me.dlgSave.FileName = "settings.txt"
        Me.dlgSave.Filter = "txt files (*.txt)|*.txt"
        Me.dlgSave.SupportMultiDottedExtensions = True
        Me.dlgSave.Title = "Select the settings file"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabNormal)
        Me.TabControl1.Controls.Add(Me.tabAirCycle)
        Me.TabControl1.Controls.Add(Me.tabSwitches)
        Me.TabControl1.Location = New System.Drawing.Point(12, 123)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(305, 353)
        Me.TabControl1.TabIndex = 213
        '
        'tabNormal
        '
        Me.tabNormal.Controls.Add(Me.pnlAirCycleASHRAE)
        Me.tabNormal.Controls.Add(Me.pnl4000)
        Me.tabNormal.Controls.Add(Me.pnl3036)
        Me.tabNormal.Controls.Add(Me.pnl2430)
        Me.tabNormal.Controls.Add(Me.pnl3642)
        Me.tabNormal.Controls.Add(Me.pnl4860)
        Me.tabNormal.Controls.Add(Me.pnl1218)
        Me.tabNormal.Controls.Add(Me.lblThermostatOverride)
        Me.tabNormal.Controls.Add(Me.lblRequestedModel)
        Me.tabNormal.Controls.Add(Me.pnlE)
        Me.tabNormal.Controls.Add(Me.pnlW2)
        Me.tabNormal.Controls.Add(Me.pnlW1)
        Me.tabNormal.Controls.Add(Me.pnlY2)
        Me.tabNormal.Controls.Add(Me.pnlY1)
        Me.tabNormal.Controls.Add(Me.pnlG)
        Me.tabNormal.Controls.Add(Me.lblRequestedCFM)
        Me.tabNormal.Controls.Add(Me.lblRequestedLimit)
        Me.tabNormal.Controls.Add(Me.txtActualSpeed)
        Me.tabNormal.Controls.Add(Me.txtActualCFM)
        Me.tabNormal.Controls.Add(Me.lblRPM)
        Me.tabNormal.Controls.Add(Me.lblActualSpeed)
        Me.tabNormal.Controls.Add(Me.lblLock)
        Me.tabNormal.Controls.Add(Me.lblActualCFM)
        Me.tabNormal.Controls.Add(Me.lblActualAirflow)
        Me.tabNormal.Location = New System.Drawing.Point(4, 22)
        Me.tabNormal.Name = "tabNormal"
        Me.tabNormal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNormal.Size = New System.Drawing.Size(297, 327)
        Me.tabNormal.TabIndex = 0
        Me.tabNormal.Text = "Main"
        Me.tabNormal.UseVisualStyleBackColor = True
        '
        'pnlAirCycleASHRAE
        '
        Me.pnlAirCycleASHRAE.Controls.Add(Me.txtAirCycleASHRAE)
        Me.pnlAirCycleASHRAE.Controls.Add(Me.lblASHRAE)
        Me.pnlAirCycleASHRAE.Controls.Add(Me.lblAirCycleASHRAE)
        Me.pnlAirCycleASHRAE.Location = New System.Drawing.Point(0, 103)
        Me.pnlAirCycleASHRAE.Name = "pnlAirCycleASHRAE"
        Me.pnlAirCycleASHRAE.Size = New System.Drawing.Size(298, 20)
        Me.pnlAirCycleASHRAE.TabIndex = 268
        '
        'txtAirCycleASHRAE
        '
        Me.txtAirCycleASHRAE.Enabled = False
        Me.txtAirCycleASHRAE.Location = New System.Drawing.Point(109, 0)
        Me.txtAirCycleASHRAE.Name = "txtAirCycleASHRAE"
        Me.txtAirCycleASHRAE.ReadOnly = True
        Me.txtAirCycleASHRAE.Size = New System.Drawing.Size(33, 20)
        Me.txtAirCycleASHRAE.TabIndex = 267
        Me.txtAirCycleASHRAE.TabStop = False
        Me.txtAirCycleASHRAE.Text = "8.888"
        Me.txtAirCycleASHRAE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblASHRAE
        '
        Me.lblASHRAE.Location = New System.Drawing.Point(142, 3)
        Me.lblASHRAE.Name = "lblASHRAE"
        Me.lblASHRAE.Size = New System.Drawing.Size(155, 13)
        Me.lblASHRAE.TabIndex = 269
        Me.lblASHRAE.Text = "(Air Cycle switch is off)"
        Me.lblASHRAE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAirCycleASHRAE
        '
        Me.lblAirCycleASHRAE.AutoSize = True
        Me.lblAirCycleASHRAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAirCycleASHRAE.Location = New System.Drawing.Point(19, 1)
        Me.lblAirCycleASHRAE.Name = "lblAirCycleASHRAE"
        Me.lblAirCycleASHRAE.Size = New System.Drawing.Size(70, 16)
        Me.lblAirCycleASHRAE.TabIndex = 266
        Me.lblAirCycleASHRAE.Text = "Air Cycle"
        Me.lblAirCycleASHRAE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnl4000
        '
        Me.pnl4000.BackColor = System.Drawing.Color.Transparent
        Me.pnl4000.Controls.Add(Me.lbl4000)
        Me.pnl4000.Location = New System.Drawing.Point(266, 7)
        Me.pnl4000.Name = "pnl4000"
        Me.pnl4000.Size = New System.Drawing.Size(31, 13)
        Me.pnl4000.TabIndex = 208
        '
        'lbl4000
        '
        Me.lbl4000.BackColor = System.Drawing.Color.Transparent
        Me.lbl4000.Location = New System.Drawing.Point(0, 0)
        Me.lbl4000.Name = "lbl4000"
        Me.lbl4000.Size = New System.Drawing.Size(31, 13)
        Me.lbl4000.TabIndex = 200
        Me.lbl4000.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnl3036
        '
        Me.pnl3036.BackColor = System.Drawing.Color.Transparent
        Me.pnl3036.Controls.Add(Me.lbl3036)
        Me.pnl3036.Location = New System.Drawing.Point(173, 7)
        Me.pnl3036.Name = "pnl3036"
        Me.pnl3036.Size = New System.Drawing.Size(31, 13)
        Me.pnl3036.TabIndex = 205
        '
        'lbl3036
        '
        Me.lbl3036.AutoSize = True
        Me.lbl3036.BackColor = System.Drawing.Color.Transparent
        Me.lbl3036.Location = New System.Drawing.Point(0, 0)
        Me.lbl3036.Name = "lbl3036"
        Me.lbl3036.Size = New System.Drawing.Size(31, 13)
        Me.lbl3036.TabIndex = 197
        Me.lbl3036.Text = "3036"
        '
        'pnl2430
        '
        Me.pnl2430.BackColor = System.Drawing.Color.Transparent
        Me.pnl2430.Controls.Add(Me.lbl2430)
        Me.pnl2430.Location = New System.Drawing.Point(142, 7)
        Me.pnl2430.Name = "pnl2430"
        Me.pnl2430.Size = New System.Drawing.Size(31, 13)
        Me.pnl2430.TabIndex = 204
        '
        'lbl2430
        '
        Me.lbl2430.AutoSize = True
        Me.lbl2430.Location = New System.Drawing.Point(0, 0)
        Me.lbl2430.Name = "lbl2430"
        Me.lbl2430.Size = New System.Drawing.Size(31, 13)
        Me.lbl2430.TabIndex = 192
        Me.lbl2430.Text = "2430"
        '
        'pnl3642
        '
        Me.pnl3642.BackColor = System.Drawing.Color.Transparent
        Me.pnl3642.Controls.Add(Me.lbl3642)
        Me.pnl3642.Location = New System.Drawing.Point(204, 7)
        Me.pnl3642.Name = "pnl3642"
        Me.pnl3642.Size = New System.Drawing.Size(31, 13)
        Me.pnl3642.TabIndex = 203
        '
        'lbl3642
        '
        Me.lbl3642.AutoSize = True
        Me.lbl3642.Location = New System.Drawing.Point(0, 0)
        Me.lbl3642.Name = "lbl3642"
        Me.lbl3642.Size = New System.Drawing.Size(31, 13)
        Me.lbl3642.TabIndex = 193
        Me.lbl3642.Text = "3642"
        '
        'pnl4860
        '
        Me.pnl4860.BackColor = System.Drawing.Color.Transparent
        Me.pnl4860.Controls.Add(Me.lbl4860)
        Me.pnl4860.Location = New System.Drawing.Point(235, 7)
        Me.pnl4860.Name = "pnl4860"
        Me.pnl4860.Size = New System.Drawing.Size(31, 13)
        Me.pnl4860.TabIndex = 202
        '
        'lbl4860
        '
        Me.lbl4860.AutoSize = True
        Me.lbl4860.Location = New System.Drawing.Point(0, 0)
        Me.lbl4860.Name = "lbl4860"
        Me.lbl4860.Size = New System.Drawing.Size(31, 13)
        Me.lbl4860.TabIndex = 190
        Me.lbl4860.Text = "4860"
        '
        'pnl1218
        '
        Me.pnl1218.BackColor = System.Drawing.Color.Transparent
        Me.pnl1218.Controls.Add(Me.lbl1218)
        Me.pnl1218.Location = New System.Drawing.Point(111, 7)
        Me.pnl1218.Name = "pnl1218"
        Me.pnl1218.Size = New System.Drawing.Size(31, 13)
        Me.pnl1218.TabIndex = 201
        '
        'lbl1218
        '
        Me.lbl1218.AutoSize = True
        Me.lbl1218.Location = New System.Drawing.Point(0, 0)
        Me.lbl1218.Name = "lbl1218"
        Me.lbl1218.Size = New System.Drawing.Size(31, 13)
        Me.lbl1218.TabIndex = 191
        Me.lbl1218.Text = "1218"
        '
        'lblThermostatOverride
        '
        Me.lblThermostatOverride.AutoSize = True
        Me.lblThermostatOverride.Location = New System.Drawing.Point(171, 70)
        Me.lblThermostatOverride.Name = "lblThermostatOverride"
        Me.lblThermostatOverride.Size = New System.Drawing.Size(60, 26)
        Me.lblThermostatOverride.TabIndex = 196
        Me.lblThermostatOverride.Text = "Thermostat" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Override"
        Me.lblThermostatOverride.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblThermostatOverride, "Simulates a call from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the thermostat.")
        '
        'lblRequestedModel
        '
        Me.lblRequestedModel.AutoSize = True
        Me.lblRequestedModel.Location = New System.Drawing.Point(-3, 7)
        Me.lblRequestedModel.Name = "lblRequestedModel"
        Me.lblRequestedModel.Size = New System.Drawing.Size(76, 13)
        Me.lblRequestedModel.TabIndex = 152
        Me.lblRequestedModel.Text = "Model Number"
        '
        'pnlE
        '
        Me.pnlE.Controls.Add(Me.chkManualE)
        Me.pnlE.Controls.Add(Me.chkLockE)
        Me.pnlE.Controls.Add(Me.nudRequestedE)
        Me.pnlE.Controls.Add(Me.LblE)
        Me.pnlE.Controls.Add(Me.nudRequestedLimitE)
        Me.pnlE.Location = New System.Drawing.Point(0, 301)
        Me.pnlE.Name = "pnlE"
        Me.pnlE.Size = New System.Drawing.Size(298, 20)
        Me.pnlE.TabIndex = 159
        '
        'chkManualE
        '
        Me.chkManualE.AutoSize = True
        Me.chkManualE.Location = New System.Drawing.Point(196, 3)
        Me.chkManualE.Name = "chkManualE"
        Me.chkManualE.Size = New System.Drawing.Size(15, 14)
        Me.chkManualE.TabIndex = 200
        Me.chkManualE.UseVisualStyleBackColor = True
        '
        'chkLockE
        '
        Me.chkLockE.AutoSize = True
        Me.chkLockE.Checked = True
        Me.chkLockE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLockE.Location = New System.Drawing.Point(0, 3)
        Me.chkLockE.Name = "chkLockE"
        Me.chkLockE.Size = New System.Drawing.Size(15, 14)
        Me.chkLockE.TabIndex = 147
        Me.chkLockE.UseVisualStyleBackColor = True
        '
        'nudRequestedE
        '
        Me.nudRequestedE.Cursor = System.Windows.Forms.Cursors.No
        Me.nudRequestedE.Enabled = False
        Me.nudRequestedE.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudRequestedE.Location = New System.Drawing.Point(109, 0)
        Me.nudRequestedE.Maximum = New Decimal(New Integer() {-1207959553, -745435152, -662890019, 0})
        Me.nudRequestedE.Name = "nudRequestedE"
        Me.nudRequestedE.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedE.TabIndex = 6
        Me.nudRequestedE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedE.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LblE
        '
        Me.LblE.AutoSize = True
        Me.LblE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblE.ForeColor = System.Drawing.Color.Red
        Me.LblE.Location = New System.Drawing.Point(19, 1)
        Me.LblE.Name = "LblE"
        Me.LblE.Size = New System.Drawing.Size(86, 16)
        Me.LblE.TabIndex = 103
        Me.LblE.Text = "Emergency"
        '
        'nudRequestedLimitE
        '
        Me.nudRequestedLimitE.Location = New System.Drawing.Point(239, 0)
        Me.nudRequestedLimitE.Maximum = New Decimal(New Integer() {-1744830465, 1364693707, -12368715, 0})
        Me.nudRequestedLimitE.Name = "nudRequestedLimitE"
        Me.nudRequestedLimitE.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedLimitE.TabIndex = 12
        Me.nudRequestedLimitE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedLimitE.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'pnlW2
        '
        Me.pnlW2.Controls.Add(Me.chkManualW2)
        Me.pnlW2.Controls.Add(Me.chkLockW2)
        Me.pnlW2.Controls.Add(Me.nudRequestedW2)
        Me.pnlW2.Controls.Add(Me.LblW2)
        Me.pnlW2.Controls.Add(Me.nudRequestedLimitW2)
        Me.pnlW2.Location = New System.Drawing.Point(0, 268)
        Me.pnlW2.Name = "pnlW2"
        Me.pnlW2.Size = New System.Drawing.Size(298, 20)
        Me.pnlW2.TabIndex = 158
        '
        'chkManualW2
        '
        Me.chkManualW2.AutoSize = True
        Me.chkManualW2.Location = New System.Drawing.Point(196, 3)
        Me.chkManualW2.Name = "chkManualW2"
        Me.chkManualW2.Size = New System.Drawing.Size(15, 14)
        Me.chkManualW2.TabIndex = 200
        Me.chkManualW2.UseVisualStyleBackColor = True
        '
        'chkLockW2
        '
        Me.chkLockW2.AutoSize = True
        Me.chkLockW2.Checked = True
        Me.chkLockW2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLockW2.Location = New System.Drawing.Point(0, 3)
        Me.chkLockW2.Name = "chkLockW2"
        Me.chkLockW2.Size = New System.Drawing.Size(15, 14)
        Me.chkLockW2.TabIndex = 146
        Me.chkLockW2.UseVisualStyleBackColor = True
        '
        'nudRequestedW2
        '
        Me.nudRequestedW2.Cursor = System.Windows.Forms.Cursors.No
        Me.nudRequestedW2.Enabled = False
        Me.nudRequestedW2.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudRequestedW2.Location = New System.Drawing.Point(109, 0)
        Me.nudRequestedW2.Maximum = New Decimal(New Integer() {-1744830465, 1364693707, -12368715, 0})
        Me.nudRequestedW2.Name = "nudRequestedW2"
        Me.nudRequestedW2.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedW2.TabIndex = 5
        Me.nudRequestedW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedW2.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LblW2
        '
        Me.LblW2.AutoSize = True
        Me.LblW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblW2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblW2.Location = New System.Drawing.Point(19, 1)
        Me.LblW2.Name = "LblW2"
        Me.LblW2.Size = New System.Drawing.Size(60, 16)
        Me.LblW2.TabIndex = 78
        Me.LblW2.Text = "Hi Heat"
        '
        'nudRequestedLimitW2
        '
        Me.nudRequestedLimitW2.Location = New System.Drawing.Point(239, 0)
        Me.nudRequestedLimitW2.Maximum = New Decimal(New Integer() {-1744830465, 1364693707, -12368715, 0})
        Me.nudRequestedLimitW2.Name = "nudRequestedLimitW2"
        Me.nudRequestedLimitW2.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedLimitW2.TabIndex = 11
        Me.nudRequestedLimitW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedLimitW2.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'pnlW1
        '
        Me.pnlW1.Controls.Add(Me.chkManualW1)
        Me.pnlW1.Controls.Add(Me.chkLockW1)
        Me.pnlW1.Controls.Add(Me.nudRequestedW1)
        Me.pnlW1.Controls.Add(Me.LblW1)
        Me.pnlW1.Controls.Add(Me.nudRequestedLimitW1)
        Me.pnlW1.Location = New System.Drawing.Point(0, 235)
        Me.pnlW1.Name = "pnlW1"
        Me.pnlW1.Size = New System.Drawing.Size(298, 20)
        Me.pnlW1.TabIndex = 157
        '
        'chkManualW1
        '
        Me.chkManualW1.AutoSize = True
        Me.chkManualW1.Location = New System.Drawing.Point(196, 3)
        Me.chkManualW1.Name = "chkManualW1"
        Me.chkManualW1.Size = New System.Drawing.Size(15, 14)
        Me.chkManualW1.TabIndex = 200
        Me.chkManualW1.UseVisualStyleBackColor = True
        '
        'chkLockW1
        '
        Me.chkLockW1.AutoSize = True
        Me.chkLockW1.Checked = True
        Me.chkLockW1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLockW1.Location = New System.Drawing.Point(0, 3)
        Me.chkLockW1.Name = "chkLockW1"
        Me.chkLockW1.Size = New System.Drawing.Size(15, 14)
        Me.chkLockW1.TabIndex = 145
        Me.chkLockW1.UseVisualStyleBackColor = True
        '
        'nudRequestedW1
        '
        Me.nudRequestedW1.Enabled = False
        Me.nudRequestedW1.Increment = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudRequestedW1.Location = New System.Drawing.Point(109, 0)
        Me.nudRequestedW1.Maximum = New Decimal(New Integer() {-1073741825, -174322350, -1259201214, 0})
        Me.nudRequestedW1.Name = "nudRequestedW1"
        Me.nudRequestedW1.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedW1.TabIndex = 4
        Me.nudRequestedW1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedW1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LblW1
        '
        Me.LblW1.AutoSize = True
        Me.LblW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblW1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblW1.Location = New System.Drawing.Point(19, 1)
        Me.LblW1.Name = "LblW1"
        Me.LblW1.Size = New System.Drawing.Size(62, 16)
        Me.LblW1.TabIndex = 77
        Me.LblW1.Text = "Lo Heat"
        '
        'nudRequestedLimitW1
        '
        Me.nudRequestedLimitW1.Location = New System.Drawing.Point(239, 0)
        Me.nudRequestedLimitW1.Maximum = New Decimal(New Integer() {-1744830465, 1364693707, -12368715, 0})
        Me.nudRequestedLimitW1.Name = "nudRequestedLimitW1"
        Me.nudRequestedLimitW1.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedLimitW1.TabIndex = 10
        Me.nudRequestedLimitW1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedLimitW1.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'pnlY2
        '
        Me.pnlY2.Controls.Add(Me.nudRequestedY2)
        Me.pnlY2.Controls.Add(Me.lblDefrost)
        Me.pnlY2.Controls.Add(Me.chkManualY2)
        Me.pnlY2.Controls.Add(Me.LblY2)
        Me.pnlY2.Controls.Add(Me.nudRequestedLimitY2)
        Me.pnlY2.Location = New System.Drawing.Point(0, 202)
        Me.pnlY2.Name = "pnlY2"
        Me.pnlY2.Size = New System.Drawing.Size(298, 20)
        Me.pnlY2.TabIndex = 156
        '
        'nudRequestedY2
        '
        Me.nudRequestedY2.CausesValidation = False
        Me.nudRequestedY2.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudRequestedY2.Location = New System.Drawing.Point(109, 0)
        Me.nudRequestedY2.Maximum = New Decimal(New Integer() {-1342177281, -1316547954, -66578824, 0})
        Me.nudRequestedY2.Name = "nudRequestedY2"
        Me.nudRequestedY2.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedY2.TabIndex = 3
        Me.nudRequestedY2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedY2.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblDefrost
        '
        Me.lblDefrost.AutoSize = True
        Me.lblDefrost.Location = New System.Drawing.Point(72, 3)
        Me.lblDefrost.Name = "lblDefrost"
        Me.lblDefrost.Size = New System.Drawing.Size(41, 13)
        Me.lblDefrost.TabIndex = 267
        Me.lblDefrost.Text = "Defrost"
        Me.lblDefrost.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblDefrost, " ")
        '
        'chkManualY2
        '
        Me.chkManualY2.AutoSize = True
        Me.chkManualY2.Location = New System.Drawing.Point(196, 3)
        Me.chkManualY2.Name = "chkManualY2"
        Me.chkManualY2.Size = New System.Drawing.Size(15, 14)
        Me.chkManualY2.TabIndex = 199
        Me.chkManualY2.UseVisualStyleBackColor = True
        '
        'LblY2
        '
        Me.LblY2.AutoSize = True
        Me.LblY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblY2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblY2.Location = New System.Drawing.Point(19, 1)
        Me.LblY2.Name = "LblY2"
        Me.LblY2.Size = New System.Drawing.Size(59, 16)
        Me.LblY2.TabIndex = 76
        Me.LblY2.Text = "Hi Cool"
        '
        'nudRequestedLimitY2
        '
        Me.nudRequestedLimitY2.Location = New System.Drawing.Point(239, 0)
        Me.nudRequestedLimitY2.Maximum = New Decimal(New Integer() {-1744830465, 1364693707, -12368715, 0})
        Me.nudRequestedLimitY2.Name = "nudRequestedLimitY2"
        Me.nudRequestedLimitY2.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedLimitY2.TabIndex = 9
        Me.nudRequestedLimitY2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedLimitY2.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'pnlY1
        '
        Me.pnlY1.Controls.Add(Me.chkManualY1)
        Me.pnlY1.Controls.Add(Me.chkLockY1)
        Me.pnlY1.Controls.Add(Me.nudRequestedY1)
        Me.pnlY1.Controls.Add(Me.LblY1)
        Me.pnlY1.Controls.Add(Me.nudRequestedLimitY1)
        Me.pnlY1.Location = New System.Drawing.Point(0, 169)
        Me.pnlY1.Name = "pnlY1"
        Me.pnlY1.Size = New System.Drawing.Size(298, 20)
        Me.pnlY1.TabIndex = 155
        '
        'chkManualY1
        '
        Me.chkManualY1.AutoSize = True
        Me.chkManualY1.Location = New System.Drawing.Point(196, 3)
        Me.chkManualY1.Name = "chkManualY1"
        Me.chkManualY1.Size = New System.Drawing.Size(15, 14)
        Me.chkManualY1.TabIndex = 198
        Me.chkManualY1.UseVisualStyleBackColor = True
        '
        'chkLockY1
        '
        Me.chkLockY1.AutoSize = True
        Me.chkLockY1.Checked = True
        Me.chkLockY1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLockY1.Location = New System.Drawing.Point(0, 3)
        Me.chkLockY1.Name = "chkLockY1"
        Me.chkLockY1.Size = New System.Drawing.Size(15, 14)
        Me.chkLockY1.TabIndex = 144
        Me.chkLockY1.UseVisualStyleBackColor = True
        '
        'nudRequestedY1
        '
        Me.nudRequestedY1.Enabled = False
        Me.nudRequestedY1.Increment = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudRequestedY1.Location = New System.Drawing.Point(109, 0)
        Me.nudRequestedY1.Maximum = New Decimal(New Integer() {-939524097, 396790452, -1855512408, 0})
        Me.nudRequestedY1.Name = "nudRequestedY1"
        Me.nudRequestedY1.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedY1.TabIndex = 2
        Me.nudRequestedY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedY1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LblY1
        '
        Me.LblY1.AutoSize = True
        Me.LblY1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblY1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblY1.Location = New System.Drawing.Point(19, 1)
        Me.LblY1.Name = "LblY1"
        Me.LblY1.Size = New System.Drawing.Size(61, 16)
        Me.LblY1.TabIndex = 75
        Me.LblY1.Text = "Lo Cool"
        '
        'nudRequestedLimitY1
        '
        Me.nudRequestedLimitY1.Location = New System.Drawing.Point(239, 0)
        Me.nudRequestedLimitY1.Maximum = New Decimal(New Integer() {-1744830465, 1364693707, -12368715, 0})
        Me.nudRequestedLimitY1.Name = "nudRequestedLimitY1"
        Me.nudRequestedLimitY1.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedLimitY1.TabIndex = 8
        Me.nudRequestedLimitY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedLimitY1.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'pnlG
        '
        Me.pnlG.Controls.Add(Me.chkManualG)
        Me.pnlG.Controls.Add(Me.chkLockG)
        Me.pnlG.Controls.Add(Me.nudRequestedG)
        Me.pnlG.Controls.Add(Me.nudRequestedLimitG)
        Me.pnlG.Controls.Add(Me.LblG)
        Me.pnlG.Location = New System.Drawing.Point(0, 136)
        Me.pnlG.Name = "pnlG"
        Me.pnlG.Size = New System.Drawing.Size(298, 20)
        Me.pnlG.TabIndex = 154
        '
        'chkManualG
        '
        Me.chkManualG.AutoSize = True
        Me.chkManualG.Location = New System.Drawing.Point(196, 3)
        Me.chkManualG.Name = "chkManualG"
        Me.chkManualG.Size = New System.Drawing.Size(15, 14)
        Me.chkManualG.TabIndex = 197
        Me.chkManualG.UseVisualStyleBackColor = True
        '
        'chkLockG
        '
        Me.chkLockG.AutoSize = True
        Me.chkLockG.Checked = True
        Me.chkLockG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLockG.Location = New System.Drawing.Point(0, 3)
        Me.chkLockG.Name = "chkLockG"
        Me.chkLockG.Size = New System.Drawing.Size(15, 14)
        Me.chkLockG.TabIndex = 143
        Me.chkLockG.UseVisualStyleBackColor = True
        '
        'nudRequestedG
        '
        Me.nudRequestedG.Enabled = False
        Me.nudRequestedG.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudRequestedG.Location = New System.Drawing.Point(109, 0)
        Me.nudRequestedG.Maximum = New Decimal(New Integer() {-805306369, 967903254, 1843143693, 0})
        Me.nudRequestedG.Name = "nudRequestedG"
        Me.nudRequestedG.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedG.TabIndex = 1
        Me.nudRequestedG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedG.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'nudRequestedLimitG
        '
        Me.nudRequestedLimitG.Location = New System.Drawing.Point(239, 0)
        Me.nudRequestedLimitG.Maximum = New Decimal(New Integer() {-1744830465, 1364693707, -12368715, 0})
        Me.nudRequestedLimitG.Name = "nudRequestedLimitG"
        Me.nudRequestedLimitG.Size = New System.Drawing.Size(59, 20)
        Me.nudRequestedLimitG.TabIndex = 7
        Me.nudRequestedLimitG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRequestedLimitG.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'LblG
        '
        Me.LblG.AutoSize = True
        Me.LblG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblG.Location = New System.Drawing.Point(19, 1)
        Me.LblG.Name = "LblG"
        Me.LblG.Size = New System.Drawing.Size(34, 16)
        Me.LblG.TabIndex = 74
        Me.LblG.Text = "Fan"
        '
        'lblRequestedCFM
        '
        Me.lblRequestedCFM.AutoSize = True
        Me.lblRequestedCFM.Location = New System.Drawing.Point(106, 70)
        Me.lblRequestedCFM.Name = "lblRequestedCFM"
        Me.lblRequestedCFM.Size = New System.Drawing.Size(59, 26)
        Me.lblRequestedCFM.TabIndex = 144
        Me.lblRequestedCFM.Text = "Requested" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Airflow"
        Me.lblRequestedCFM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRequestedLimit
        '
        Me.lblRequestedLimit.AutoSize = True
        Me.lblRequestedLimit.Location = New System.Drawing.Point(236, 70)
        Me.lblRequestedLimit.Name = "lblRequestedLimit"
        Me.lblRequestedLimit.Size = New System.Drawing.Size(62, 26)
        Me.lblRequestedLimit.TabIndex = 153
        Me.lblRequestedLimit.Text = "Requested" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Speed Limit"
        Me.lblRequestedLimit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtActualSpeed
        '
        Me.txtActualSpeed.Location = New System.Drawing.Point(229, 43)
        Me.txtActualSpeed.Name = "txtActualSpeed"
        Me.txtActualSpeed.ReadOnly = True
        Me.txtActualSpeed.Size = New System.Drawing.Size(31, 20)
        Me.txtActualSpeed.TabIndex = 165
        Me.txtActualSpeed.TabStop = False
        Me.txtActualSpeed.Text = "8888"
        Me.txtActualSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtActualCFM
        '
        Me.txtActualCFM.Location = New System.Drawing.Point(109, 43)
        Me.txtActualCFM.Name = "txtActualCFM"
        Me.txtActualCFM.ReadOnly = True
        Me.txtActualCFM.Size = New System.Drawing.Size(33, 20)
        Me.txtActualCFM.TabIndex = 172
        Me.txtActualCFM.TabStop = False
        Me.txtActualCFM.Text = "8.888"
        Me.txtActualCFM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRPM
        '
        Me.lblRPM.AutoSize = True
        Me.lblRPM.Location = New System.Drawing.Point(266, 46)
        Me.lblRPM.Name = "lblRPM"
        Me.lblRPM.Size = New System.Drawing.Size(31, 13)
        Me.lblRPM.TabIndex = 166
        Me.lblRPM.Text = "RPM"
        Me.lblRPM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblActualSpeed
        '
        Me.lblActualSpeed.AutoSize = True
        Me.lblActualSpeed.Location = New System.Drawing.Point(226, 27)
        Me.lblActualSpeed.Name = "lblActualSpeed"
        Me.lblActualSpeed.Size = New System.Drawing.Size(71, 13)
        Me.lblActualSpeed.TabIndex = 167
        Me.lblActualSpeed.Text = "Actual Speed"
        '
        'lblLock
        '
        Me.lblLock.AutoSize = True
        Me.lblLock.Location = New System.Drawing.Point(-3, 70)
        Me.lblLock.Name = "lblLock"
        Me.lblLock.Size = New System.Drawing.Size(46, 26)
        Me.lblLock.TabIndex = 175
        Me.lblLock.Text = "Lock to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HiCool"
        '
        'lblActualCFM
        '
        Me.lblActualCFM.AutoSize = True
        Me.lblActualCFM.Location = New System.Drawing.Point(153, 46)
        Me.lblActualCFM.Name = "lblActualCFM"
        Me.lblActualCFM.Size = New System.Drawing.Size(29, 13)
        Me.lblActualCFM.TabIndex = 173
        Me.lblActualCFM.Text = "CFM"
        Me.lblActualCFM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblActualAirflow
        '
        Me.lblActualAirflow.AutoSize = True
        Me.lblActualAirflow.Location = New System.Drawing.Point(108, 27)
        Me.lblActualAirflow.Name = "lblActualAirflow"
        Me.lblActualAirflow.Size = New System.Drawing.Size(71, 13)
        Me.lblActualAirflow.TabIndex = 174
        Me.lblActualAirflow.Text = "Actual Airflow"
        '
        'tabAirCycle
        '
        Me.tabAirCycle.Controls.Add(Me.rdoASHRAE)
        Me.tabAirCycle.Controls.Add(Me.rdoFixedMode)
        Me.tabAirCycle.Controls.Add(Me.Panel2)
        Me.tabAirCycle.Controls.Add(Me.Panel3)
        Me.tabAirCycle.Location = New System.Drawing.Point(4, 22)
        Me.tabAirCycle.Name = "tabAirCycle"
        Me.tabAirCycle.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAirCycle.Size = New System.Drawing.Size(297, 327)
        Me.tabAirCycle.TabIndex = 2
        Me.tabAirCycle.Text = "Air Cycle"
        Me.tabAirCycle.UseVisualStyleBackColor = True
        '
        'rdoASHRAE
        '
        Me.rdoASHRAE.AutoSize = True
        Me.rdoASHRAE.Location = New System.Drawing.Point(4, 6)
        Me.rdoASHRAE.Name = "rdoASHRAE"
        Me.rdoASHRAE.Size = New System.Drawing.Size(77, 17)
        Me.rdoASHRAE.TabIndex = 292
        Me.rdoASHRAE.Text = "Auto Mode"
        Me.rdoASHRAE.UseVisualStyleBackColor = True
        '
        'rdoFixedMode
        '
        Me.rdoFixedMode.AutoSize = True
        Me.rdoFixedMode.Location = New System.Drawing.Point(4, 255)
        Me.rdoFixedMode.Name = "rdoFixedMode"
        Me.rdoFixedMode.Size = New System.Drawing.Size(80, 17)
        Me.rdoFixedMode.TabIndex = 290
        Me.rdoFixedMode.Text = "Fixed Mode"
        Me.rdoFixedMode.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkEAC)
        Me.Panel2.Controls.Add(Me.lblUseEAC)
        Me.Panel2.Controls.Add(Me.lblEnergySaver)
        Me.Panel2.Controls.Add(Me.rdoMaxComfort)
        Me.Panel2.Controls.Add(Me.rdoEnergySaver)
        Me.Panel2.Controls.Add(Me.lblPerformance)
        Me.Panel2.Controls.Add(Me.lbl62_2)
        Me.Panel2.Controls.Add(Me.lblMax)
        Me.Panel2.Controls.Add(Me.lblParenthesis)
        Me.Panel2.Controls.Add(Me.lblResidential)
        Me.Panel2.Controls.Add(Me.txtMinimumOccupants)
        Me.Panel2.Controls.Add(Me.lblDisabled)
        Me.Panel2.Controls.Add(Me.nudActualFreshAir)
        Me.Panel2.Controls.Add(Me.txtAutoModeFlowRate)
        Me.Panel2.Controls.Add(Me.lblAutoModeFlowRate)
        Me.Panel2.Controls.Add(Me.lblAutoCFM)
        Me.Panel2.Controls.Add(Me.lblDesiredCFM)
        Me.Panel2.Controls.Add(Me.nudSquareFeet)
        Me.Panel2.Controls.Add(Me.lblActualFreshAir)
        Me.Panel2.Controls.Add(Me.lblMinimumCFM)
        Me.Panel2.Controls.Add(Me.txtMinimumCFM)
        Me.Panel2.Controls.Add(Me.lblMaxComfort)
        Me.Panel2.Controls.Add(Me.lblSquareFeet)
        Me.Panel2.Controls.Add(Me.lblNumberOfOccupants)
        Me.Panel2.Controls.Add(Me.lblBuildingSize)
        Me.Panel2.Controls.Add(Me.nudOccupants)
        Me.Panel2.Controls.Add(Me.nudBedroom)
        Me.Panel2.Controls.Add(Me.lblFreshAir)
        Me.Panel2.Controls.Add(Me.nudFreshAir)
        Me.Panel2.Controls.Add(Me.lblBedroom)
        Me.Panel2.Controls.Add(Me.lblFreshAirPercent)
        Me.Panel2.Controls.Add(Me.lblMinimumOccupants)
        Me.Panel2.Controls.Add(Me.lblApproval)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(297, 255)
        Me.Panel2.TabIndex = 272
        '
        'chkEAC
        '
        Me.chkEAC.AutoSize = True
        Me.chkEAC.Checked = True
        Me.chkEAC.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkEAC.Enabled = False
        Me.chkEAC.Location = New System.Drawing.Point(185, 200)
        Me.chkEAC.Name = "chkEAC"
        Me.chkEAC.Size = New System.Drawing.Size(15, 14)
        Me.chkEAC.TabIndex = 310
        Me.ToolTip1.SetToolTip(Me.chkEAC, "Check this box in order" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to utilize the advanced" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "performance modes.")
        Me.chkEAC.UseVisualStyleBackColor = True
        '
        'lblUseEAC
        '
        Me.lblUseEAC.AutoSize = True
        Me.lblUseEAC.Enabled = False
        Me.lblUseEAC.Location = New System.Drawing.Point(5, 200)
        Me.lblUseEAC.Name = "lblUseEAC"
        Me.lblUseEAC.Size = New System.Drawing.Size(174, 13)
        Me.lblUseEAC.TabIndex = 309
        Me.lblUseEAC.Text = "Use EAC to close Fresh Air Damper"
        Me.ToolTip1.SetToolTip(Me.lblUseEAC, "Check this box in order" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to utilize the advanced" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "performance modes.")
        '
        'lblEnergySaver
        '
        Me.lblEnergySaver.AutoSize = True
        Me.lblEnergySaver.Enabled = False
        Me.lblEnergySaver.Location = New System.Drawing.Point(27, 235)
        Me.lblEnergySaver.Name = "lblEnergySaver"
        Me.lblEnergySaver.Size = New System.Drawing.Size(68, 13)
        Me.lblEnergySaver.TabIndex = 308
        Me.lblEnergySaver.Text = "EnergySaver"
        Me.ToolTip1.SetToolTip(Me.lblEnergySaver, "An ASHRAE 62.2 compliant mode. Precisely" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "meets the 62.2 minimum by bringing in a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "constant volume of fresh air.")
        '
        'rdoMaxComfort
        '
        Me.rdoMaxComfort.AutoSize = True
        Me.rdoMaxComfort.Checked = True
        Me.rdoMaxComfort.Enabled = False
        Me.rdoMaxComfort.Location = New System.Drawing.Point(101, 216)
        Me.rdoMaxComfort.Name = "rdoMaxComfort"
        Me.rdoMaxComfort.Size = New System.Drawing.Size(14, 13)
        Me.rdoMaxComfort.TabIndex = 288
        Me.rdoMaxComfort.TabStop = True
        Me.rdoMaxComfort.UseVisualStyleBackColor = True
        '
        'rdoEnergySaver
        '
        Me.rdoEnergySaver.AutoSize = True
        Me.rdoEnergySaver.Enabled = False
        Me.rdoEnergySaver.Location = New System.Drawing.Point(101, 235)
        Me.rdoEnergySaver.Name = "rdoEnergySaver"
        Me.rdoEnergySaver.Size = New System.Drawing.Size(14, 13)
        Me.rdoEnergySaver.TabIndex = 289
        Me.rdoEnergySaver.TabStop = True
        Me.rdoEnergySaver.UseVisualStyleBackColor = True
        '
        'lblPerformance
        '
        Me.lblPerformance.AutoSize = True
        Me.lblPerformance.Enabled = False
        Me.lblPerformance.Location = New System.Drawing.Point(5, 184)
        Me.lblPerformance.Name = "lblPerformance"
        Me.lblPerformance.Size = New System.Drawing.Size(173, 13)
        Me.lblPerformance.TabIndex = 307
        Me.lblPerformance.Text = "ASHRAE 62.2 Performance Modes"
        '
        'lbl62_2
        '
        Me.lbl62_2.AutoSize = True
        Me.lbl62_2.Location = New System.Drawing.Point(19, 20)
        Me.lbl62_2.Name = "lbl62_2"
        Me.lbl62_2.Size = New System.Drawing.Size(97, 13)
        Me.lbl62_2.TabIndex = 306
        Me.lbl62_2.Text = "(Per ASHRAE 62.2"
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.ForeColor = System.Drawing.Color.Red
        Me.lblMax.Location = New System.Drawing.Point(188, 174)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(108, 52)
        Me.lblMax.TabIndex = 296
        Me.lblMax.Text = "Calculated airflow" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(?,??? CFM) exceeds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "blower capacity" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(?,??? CFM)"
        Me.lblMax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblParenthesis
        '
        Me.lblParenthesis.AutoSize = True
        Me.lblParenthesis.Location = New System.Drawing.Point(265, 22)
        Me.lblParenthesis.Name = "lblParenthesis"
        Me.lblParenthesis.Size = New System.Drawing.Size(10, 13)
        Me.lblParenthesis.TabIndex = 305
        Me.lblParenthesis.Text = ")"
        Me.lblParenthesis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblResidential
        '
        Me.lblResidential.AutoSize = True
        Me.lblResidential.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResidential.Location = New System.Drawing.Point(113, 20)
        Me.lblResidential.Name = "lblResidential"
        Me.lblResidential.Size = New System.Drawing.Size(155, 13)
        Me.lblResidential.TabIndex = 297
        Me.lblResidential.Text = "Residential Fresh Air Ventilation"
        '
        'txtMinimumOccupants
        '
        Me.txtMinimumOccupants.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtMinimumOccupants.Enabled = False
        Me.txtMinimumOccupants.Location = New System.Drawing.Point(236, 85)
        Me.txtMinimumOccupants.Name = "txtMinimumOccupants"
        Me.txtMinimumOccupants.ReadOnly = True
        Me.txtMinimumOccupants.Size = New System.Drawing.Size(39, 20)
        Me.txtMinimumOccupants.TabIndex = 298
        Me.txtMinimumOccupants.Text = "2"
        Me.txtMinimumOccupants.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMinimumOccupants, "This is the minimum number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of occupants calculated" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per ASHRAE 62.2. Actual" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "occupancy may vary.")
        '
        'lblDisabled
        '
        Me.lblDisabled.AutoSize = True
        Me.lblDisabled.ForeColor = System.Drawing.Color.Red
        Me.lblDisabled.Location = New System.Drawing.Point(190, 4)
        Me.lblDisabled.Name = "lblDisabled"
        Me.lblDisabled.Size = New System.Drawing.Size(106, 13)
        Me.lblDisabled.TabIndex = 303
        Me.lblDisabled.Text = "Air Cycle switch is off"
        Me.lblDisabled.Visible = False
        '
        'nudActualFreshAir
        '
        Me.nudActualFreshAir.Enabled = False
        Me.nudActualFreshAir.Location = New System.Drawing.Point(108, 111)
        Me.nudActualFreshAir.Maximum = New Decimal(New Integer() {-805306369, 967903254, 1843143693, 0})
        Me.nudActualFreshAir.Name = "nudActualFreshAir"
        Me.nudActualFreshAir.Size = New System.Drawing.Size(54, 20)
        Me.nudActualFreshAir.TabIndex = 269
        Me.nudActualFreshAir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudActualFreshAir.ThousandsSeparator = True
        '
        'txtAutoModeFlowRate
        '
        Me.txtAutoModeFlowRate.Enabled = False
        Me.txtAutoModeFlowRate.Location = New System.Drawing.Point(123, 161)
        Me.txtAutoModeFlowRate.Name = "txtAutoModeFlowRate"
        Me.txtAutoModeFlowRate.ReadOnly = True
        Me.txtAutoModeFlowRate.Size = New System.Drawing.Size(39, 20)
        Me.txtAutoModeFlowRate.TabIndex = 295
        Me.txtAutoModeFlowRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAutoModeFlowRate
        '
        Me.lblAutoModeFlowRate.AutoSize = True
        Me.lblAutoModeFlowRate.Enabled = False
        Me.lblAutoModeFlowRate.Location = New System.Drawing.Point(5, 163)
        Me.lblAutoModeFlowRate.Name = "lblAutoModeFlowRate"
        Me.lblAutoModeFlowRate.Size = New System.Drawing.Size(110, 13)
        Me.lblAutoModeFlowRate.TabIndex = 293
        Me.lblAutoModeFlowRate.Text = "Auto Mode Flow Rate"
        Me.ToolTip1.SetToolTip(Me.lblAutoModeFlowRate, "This is the calculated blower" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "flow rate per ASHRAE 62.2.")
        '
        'lblAutoCFM
        '
        Me.lblAutoCFM.AutoSize = True
        Me.lblAutoCFM.BackColor = System.Drawing.Color.Transparent
        Me.lblAutoCFM.Enabled = False
        Me.lblAutoCFM.Location = New System.Drawing.Point(168, 164)
        Me.lblAutoCFM.Name = "lblAutoCFM"
        Me.lblAutoCFM.Size = New System.Drawing.Size(29, 13)
        Me.lblAutoCFM.TabIndex = 294
        Me.lblAutoCFM.Text = "CFM"
        Me.lblAutoCFM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDesiredCFM
        '
        Me.lblDesiredCFM.AutoSize = True
        Me.lblDesiredCFM.BackColor = System.Drawing.Color.Transparent
        Me.lblDesiredCFM.Enabled = False
        Me.lblDesiredCFM.Location = New System.Drawing.Point(168, 113)
        Me.lblDesiredCFM.Name = "lblDesiredCFM"
        Me.lblDesiredCFM.Size = New System.Drawing.Size(29, 13)
        Me.lblDesiredCFM.TabIndex = 277
        Me.lblDesiredCFM.Text = "CFM"
        Me.lblDesiredCFM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nudSquareFeet
        '
        Me.nudSquareFeet.Enabled = False
        Me.nudSquareFeet.Location = New System.Drawing.Point(102, 36)
        Me.nudSquareFeet.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudSquareFeet.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSquareFeet.Name = "nudSquareFeet"
        Me.nudSquareFeet.Size = New System.Drawing.Size(60, 20)
        Me.nudSquareFeet.TabIndex = 267
        Me.nudSquareFeet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSquareFeet.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblActualFreshAir
        '
        Me.lblActualFreshAir.AutoSize = True
        Me.lblActualFreshAir.Enabled = False
        Me.lblActualFreshAir.Location = New System.Drawing.Point(5, 113)
        Me.lblActualFreshAir.Name = "lblActualFreshAir"
        Me.lblActualFreshAir.Size = New System.Drawing.Size(87, 13)
        Me.lblActualFreshAir.TabIndex = 273
        Me.lblActualFreshAir.Text = "Fresh Air Desired"
        Me.ToolTip1.SetToolTip(Me.lblActualFreshAir, "Enter the ASHRAE minimum," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or greater value, if desired.")
        '
        'lblMinimumCFM
        '
        Me.lblMinimumCFM.AutoSize = True
        Me.lblMinimumCFM.Enabled = False
        Me.lblMinimumCFM.Location = New System.Drawing.Point(203, 113)
        Me.lblMinimumCFM.Name = "lblMinimumCFM"
        Me.lblMinimumCFM.Size = New System.Drawing.Size(27, 13)
        Me.lblMinimumCFM.TabIndex = 278
        Me.lblMinimumCFM.Text = "Min:"
        Me.lblMinimumCFM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtMinimumCFM
        '
        Me.txtMinimumCFM.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtMinimumCFM.Enabled = False
        Me.txtMinimumCFM.Location = New System.Drawing.Point(236, 110)
        Me.txtMinimumCFM.Name = "txtMinimumCFM"
        Me.txtMinimumCFM.ReadOnly = True
        Me.txtMinimumCFM.Size = New System.Drawing.Size(39, 20)
        Me.txtMinimumCFM.TabIndex = 276
        Me.txtMinimumCFM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMinimumCFM, "This is the minimum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "amount of fresh air" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "required by ASHRAE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Standard 62.2.")
        '
        'lblMaxComfort
        '
        Me.lblMaxComfort.AutoSize = True
        Me.lblMaxComfort.Enabled = False
        Me.lblMaxComfort.Location = New System.Drawing.Point(27, 216)
        Me.lblMaxComfort.Name = "lblMaxComfort"
        Me.lblMaxComfort.Size = New System.Drawing.Size(63, 13)
        Me.lblMaxComfort.TabIndex = 270
        Me.lblMaxComfort.Text = "MaxComfort"
        Me.ToolTip1.SetToolTip(Me.lblMaxComfort, "An ASHRAE 62.2 compliant mode that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "maximizes fresh air intake while the system" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "running, and minimizes ventilation runtime.")
        '
        'lblSquareFeet
        '
        Me.lblSquareFeet.AutoSize = True
        Me.lblSquareFeet.Enabled = False
        Me.lblSquareFeet.Location = New System.Drawing.Point(168, 38)
        Me.lblSquareFeet.Name = "lblSquareFeet"
        Me.lblSquareFeet.Size = New System.Drawing.Size(27, 13)
        Me.lblSquareFeet.TabIndex = 272
        Me.lblSquareFeet.Text = "sq ft"
        '
        'lblNumberOfOccupants
        '
        Me.lblNumberOfOccupants.AutoSize = True
        Me.lblNumberOfOccupants.Enabled = False
        Me.lblNumberOfOccupants.Location = New System.Drawing.Point(5, 88)
        Me.lblNumberOfOccupants.Name = "lblNumberOfOccupants"
        Me.lblNumberOfOccupants.Size = New System.Drawing.Size(111, 13)
        Me.lblNumberOfOccupants.TabIndex = 284
        Me.lblNumberOfOccupants.Text = "Number of Occupants"
        Me.ToolTip1.SetToolTip(Me.lblNumberOfOccupants, "Enter the ASHRAE minimum," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or greater value, if known.")
        '
        'lblBuildingSize
        '
        Me.lblBuildingSize.AutoSize = True
        Me.lblBuildingSize.Enabled = False
        Me.lblBuildingSize.Location = New System.Drawing.Point(5, 38)
        Me.lblBuildingSize.Name = "lblBuildingSize"
        Me.lblBuildingSize.Size = New System.Drawing.Size(72, 13)
        Me.lblBuildingSize.TabIndex = 271
        Me.lblBuildingSize.Text = "Area of Home"
        Me.ToolTip1.SetToolTip(Me.lblBuildingSize, "Enter the total area to be conditioned.")
        '
        'nudOccupants
        '
        Me.nudOccupants.Enabled = False
        Me.nudOccupants.Location = New System.Drawing.Point(128, 86)
        Me.nudOccupants.Maximum = New Decimal(New Integer() {51, 0, 0, 0})
        Me.nudOccupants.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudOccupants.Name = "nudOccupants"
        Me.nudOccupants.Size = New System.Drawing.Size(34, 20)
        Me.nudOccupants.TabIndex = 283
        Me.nudOccupants.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOccupants.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudBedroom
        '
        Me.nudBedroom.Enabled = False
        Me.nudBedroom.Location = New System.Drawing.Point(128, 61)
        Me.nudBedroom.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudBedroom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudBedroom.Name = "nudBedroom"
        Me.nudBedroom.Size = New System.Drawing.Size(34, 20)
        Me.nudBedroom.TabIndex = 274
        Me.nudBedroom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBedroom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFreshAir
        '
        Me.lblFreshAir.AutoSize = True
        Me.lblFreshAir.Enabled = False
        Me.lblFreshAir.Location = New System.Drawing.Point(5, 138)
        Me.lblFreshAir.Name = "lblFreshAir"
        Me.lblFreshAir.Size = New System.Drawing.Size(106, 13)
        Me.lblFreshAir.TabIndex = 281
        Me.lblFreshAir.Text = "Fresh Air Percentage"
        Me.ToolTip1.SetToolTip(Me.lblFreshAir, "Volume of fresh air entering blower intake ÷" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Total volume of air entering blower intake." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See Help menu fo" & _
        "r an estimation guide.")
        '
        'nudFreshAir
        '
        Me.nudFreshAir.Enabled = False
        Me.nudFreshAir.Location = New System.Drawing.Point(123, 136)
        Me.nudFreshAir.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFreshAir.Name = "nudFreshAir"
        Me.nudFreshAir.Size = New System.Drawing.Size(39, 20)
        Me.nudFreshAir.TabIndex = 280
        Me.nudFreshAir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFreshAir.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblBedroom
        '
        Me.lblBedroom.AutoSize = True
        Me.lblBedroom.Enabled = False
        Me.lblBedroom.Location = New System.Drawing.Point(5, 63)
        Me.lblBedroom.Name = "lblBedroom"
        Me.lblBedroom.Size = New System.Drawing.Size(106, 13)
        Me.lblBedroom.TabIndex = 275
        Me.lblBedroom.Text = "Number of Bedrooms"
        Me.ToolTip1.SetToolTip(Me.lblBedroom, "Enter the number of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bedrooms in the house.")
        '
        'lblFreshAirPercent
        '
        Me.lblFreshAirPercent.AutoSize = True
        Me.lblFreshAirPercent.Enabled = False
        Me.lblFreshAirPercent.Location = New System.Drawing.Point(168, 138)
        Me.lblFreshAirPercent.Name = "lblFreshAirPercent"
        Me.lblFreshAirPercent.Size = New System.Drawing.Size(15, 13)
        Me.lblFreshAirPercent.TabIndex = 282
        Me.lblFreshAirPercent.Text = "%"
        '
        'lblMinimumOccupants
        '
        Me.lblMinimumOccupants.AutoSize = True
        Me.lblMinimumOccupants.Enabled = False
        Me.lblMinimumOccupants.Location = New System.Drawing.Point(203, 88)
        Me.lblMinimumOccupants.Name = "lblMinimumOccupants"
        Me.lblMinimumOccupants.Size = New System.Drawing.Size(27, 13)
        Me.lblMinimumOccupants.TabIndex = 299
        Me.lblMinimumOccupants.Text = "Min:"
        '
        'lblApproval
        '
        Me.lblApproval.AutoSize = True
        Me.lblApproval.ForeColor = System.Drawing.Color.Red
        Me.lblApproval.Location = New System.Drawing.Point(194, 47)
        Me.lblApproval.Name = "lblApproval"
        Me.lblApproval.Size = New System.Drawing.Size(102, 52)
        Me.lblApproval.TabIndex = 304
        Me.lblApproval.Text = "Building Department" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "approval is required" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if Occupants less" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than minimum."
        Me.lblApproval.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblApproval.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblFixedCFM)
        Me.Panel3.Controls.Add(Me.lblFanFlow)
        Me.Panel3.Controls.Add(Me.txtFanCFM)
        Me.Panel3.Controls.Add(Me.lblHoursDuration)
        Me.Panel3.Controls.Add(Me.lblEvery)
        Me.Panel3.Controls.Add(Me.nudDuration)
        Me.Panel3.Controls.Add(Me.lblMinutesPeriod)
        Me.Panel3.Controls.Add(Me.lblRun)
        Me.Panel3.Controls.Add(Me.nudPeriod)
        Me.Panel3.Location = New System.Drawing.Point(0, 254)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(297, 73)
        Me.Panel3.TabIndex = 271
        '
        'lblFixedCFM
        '
        Me.lblFixedCFM.AutoSize = True
        Me.lblFixedCFM.BackColor = System.Drawing.Color.Transparent
        Me.lblFixedCFM.Enabled = False
        Me.lblFixedCFM.Location = New System.Drawing.Point(218, 48)
        Me.lblFixedCFM.Name = "lblFixedCFM"
        Me.lblFixedCFM.Size = New System.Drawing.Size(29, 13)
        Me.lblFixedCFM.TabIndex = 297
        Me.lblFixedCFM.Text = "CFM"
        Me.lblFixedCFM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFanFlow
        '
        Me.lblFanFlow.AutoSize = True
        Me.lblFanFlow.Enabled = False
        Me.lblFanFlow.Location = New System.Drawing.Point(5, 42)
        Me.lblFanFlow.Name = "lblFanFlow"
        Me.lblFanFlow.Size = New System.Drawing.Size(121, 26)
        Me.lblFanFlow.TabIndex = 296
        Me.lblFanFlow.Text = "Fixed Mode Flow Rate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Equals Fan Mode CFM)"
        '
        'txtFanCFM
        '
        Me.txtFanCFM.Location = New System.Drawing.Point(179, 45)
        Me.txtFanCFM.Name = "txtFanCFM"
        Me.txtFanCFM.ReadOnly = True
        Me.txtFanCFM.Size = New System.Drawing.Size(33, 20)
        Me.txtFanCFM.TabIndex = 295
        Me.txtFanCFM.TabStop = False
        Me.txtFanCFM.Text = "8.888"
        Me.txtFanCFM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHoursDuration
        '
        Me.lblHoursDuration.AutoSize = True
        Me.lblHoursDuration.Enabled = False
        Me.lblHoursDuration.Location = New System.Drawing.Point(217, 21)
        Me.lblHoursDuration.Name = "lblHoursDuration"
        Me.lblHoursDuration.Size = New System.Drawing.Size(33, 13)
        Me.lblHoursDuration.TabIndex = 294
        Me.lblHoursDuration.Text = "hours"
        '
        'lblEvery
        '
        Me.lblEvery.AutoSize = True
        Me.lblEvery.Enabled = False
        Me.lblEvery.Location = New System.Drawing.Point(132, 21)
        Me.lblEvery.Name = "lblEvery"
        Me.lblEvery.Size = New System.Drawing.Size(34, 13)
        Me.lblEvery.TabIndex = 293
        Me.lblEvery.Text = "Every"
        '
        'nudDuration
        '
        Me.nudDuration.Enabled = False
        Me.nudDuration.Location = New System.Drawing.Point(172, 19)
        Me.nudDuration.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudDuration.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDuration.Name = "nudDuration"
        Me.nudDuration.Size = New System.Drawing.Size(39, 20)
        Me.nudDuration.TabIndex = 292
        Me.nudDuration.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMinutesPeriod
        '
        Me.lblMinutesPeriod.AutoSize = True
        Me.lblMinutesPeriod.Enabled = False
        Me.lblMinutesPeriod.Location = New System.Drawing.Point(83, 21)
        Me.lblMinutesPeriod.Name = "lblMinutesPeriod"
        Me.lblMinutesPeriod.Size = New System.Drawing.Size(43, 13)
        Me.lblMinutesPeriod.TabIndex = 291
        Me.lblMinutesPeriod.Text = "minutes"
        '
        'lblRun
        '
        Me.lblRun.AutoSize = True
        Me.lblRun.Enabled = False
        Me.lblRun.Location = New System.Drawing.Point(5, 21)
        Me.lblRun.Name = "lblRun"
        Me.lblRun.Size = New System.Drawing.Size(27, 13)
        Me.lblRun.TabIndex = 290
        Me.lblRun.Text = "Run"
        '
        'nudPeriod
        '
        Me.nudPeriod.Enabled = False
        Me.nudPeriod.Location = New System.Drawing.Point(38, 19)
        Me.nudPeriod.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudPeriod.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPeriod.Name = "nudPeriod"
        Me.nudPeriod.Size = New System.Drawing.Size(39, 20)
        Me.nudPeriod.TabIndex = 289
        Me.nudPeriod.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabSwitches
        '
        Me.tabSwitches.Controls.Add(Me.lblRed)
        Me.tabSwitches.Controls.Add(Me.lblYellow)
        Me.tabSwitches.Controls.Add(Me.lblLegend)
        Me.tabSwitches.Controls.Add(Me.picSwitchRight)
        Me.tabSwitches.Controls.Add(Me.picSwitchLeft)
        Me.tabSwitches.Controls.Add(Me.Panel4)
        Me.tabSwitches.Location = New System.Drawing.Point(4, 22)
        Me.tabSwitches.Name = "tabSwitches"
        Me.tabSwitches.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSwitches.Size = New System.Drawing.Size(297, 327)
        Me.tabSwitches.TabIndex = 3
        Me.tabSwitches.Text = "Switches"
        Me.tabSwitches.UseVisualStyleBackColor = True
        '
        'lblRed
        '
        Me.lblRed.BackColor = System.Drawing.Color.Red
        Me.lblRed.Location = New System.Drawing.Point(-3, 186)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(38, 13)
        Me.lblRed.TabIndex = 324
        Me.lblRed.Text = "Red"
        '
        'lblYellow
        '
        Me.lblYellow.AutoSize = True
        Me.lblYellow.BackColor = System.Drawing.Color.Yellow
        Me.lblYellow.Location = New System.Drawing.Point(-3, 173)
        Me.lblYellow.Name = "lblYellow"
        Me.lblYellow.Size = New System.Drawing.Size(38, 13)
        Me.lblYellow.TabIndex = 323
        Me.lblYellow.Text = "Yellow"
        '
        'lblLegend
        '
        Me.lblLegend.AutoSize = True
        Me.lblLegend.Location = New System.Drawing.Point(35, 173)
        Me.lblLegend.Name = "lblLegend"
        Me.lblLegend.Size = New System.Drawing.Size(203, 26)
        Me.lblLegend.TabIndex = 322
        Me.lblLegend.Text = "indicates present setting." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will take effect after the next power cycle."
        '
        'picSwitchRight
        '
        Me.picSwitchRight.Image = CType(resources.GetObject("picSwitchRight.Image"), System.Drawing.Image)
        Me.picSwitchRight.Location = New System.Drawing.Point(289, 92)
        Me.picSwitchRight.Name = "picSwitchRight"
        Me.picSwitchRight.Size = New System.Drawing.Size(8, 5)
        Me.picSwitchRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSwitchRight.TabIndex = 314
        Me.picSwitchRight.TabStop = False
        Me.picSwitchRight.Visible = False
        '
        'picSwitchLeft
        '
        Me.picSwitchLeft.Image = CType(resources.GetObject("picSwitchLeft.Image"), System.Drawing.Image)
        Me.picSwitchLeft.Location = New System.Drawing.Point(0, 92)
        Me.picSwitchLeft.Name = "picSwitchLeft"
        Me.picSwitchLeft.Size = New System.Drawing.Size(8, 5)
        Me.picSwitchLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSwitchLeft.TabIndex = 313
        Me.picSwitchLeft.TabStop = False
        Me.picSwitchLeft.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.pnlRevValve_B)
        Me.Panel4.Controls.Add(Me.pnlRevValve_O)
        Me.Panel4.Controls.Add(Me.pnlAux_Off)
        Me.Panel4.Controls.Add(Me.pnlAux_On)
        Me.Panel4.Controls.Add(Me.pnlHumSpd_Lo)
        Me.Panel4.Controls.Add(Me.pnlHumSpd_Hi)
        Me.Panel4.Controls.Add(Me.pnlAirCycle_Off)
        Me.Panel4.Controls.Add(Me.pnlAirCycle_On)
        Me.Panel4.Controls.Add(Me.pnlCapacity_Lo)
        Me.Panel4.Controls.Add(Me.pnlCapacity_Hi)
        Me.Panel4.Controls.Add(Me.pnlPotableWater_Off)
        Me.Panel4.Controls.Add(Me.pnlPotableWater_On)
        Me.Panel4.Controls.Add(Me.pnlFollower)
        Me.Panel4.Controls.Add(Me.pnlLeader)
        Me.Panel4.Controls.Add(Me.pnlBoiler_Primary)
        Me.Panel4.Controls.Add(Me.pnlBoiler_E)
        Me.Panel4.Controls.Add(Me.pnl24304860)
        Me.Panel4.Controls.Add(Me.pnl12183642)
        Me.Panel4.Controls.Add(Me.lblCurrentSetting)
        Me.Panel4.Controls.Add(Me.picRevValve)
        Me.Panel4.Controls.Add(Me.picChiller)
        Me.Panel4.Controls.Add(Me.lblSwitch)
        Me.Panel4.Controls.Add(Me.picHumSpd)
        Me.Panel4.Controls.Add(Me.picBoiler)
        Me.Panel4.Controls.Add(Me.lblRevValve)
        Me.Panel4.Controls.Add(Me.lblAirCycle)
        Me.Panel4.Controls.Add(Me.picPotWater)
        Me.Panel4.Controls.Add(Me.lblHumSpd)
        Me.Panel4.Controls.Add(Me.picCapacity)
        Me.Panel4.Controls.Add(Me.lblAux)
        Me.Panel4.Controls.Add(Me.picAux)
        Me.Panel4.Controls.Add(Me.picModel)
        Me.Panel4.Controls.Add(Me.lblCapacity)
        Me.Panel4.Controls.Add(Me.picAirCycle)
        Me.Panel4.Controls.Add(Me.lblModel)
        Me.Panel4.Controls.Add(Me.lblBoilerPriority)
        Me.Panel4.Controls.Add(Me.lblChiller)
        Me.Panel4.Controls.Add(Me.lblPotableWater)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(297, 170)
        Me.Panel4.TabIndex = 312
        '
        'pnlRevValve_B
        '
        Me.pnlRevValve_B.Controls.Add(Me.lblRevValve_B)
        Me.pnlRevValve_B.Location = New System.Drawing.Point(182, 151)
        Me.pnlRevValve_B.Name = "pnlRevValve_B"
        Me.pnlRevValve_B.Size = New System.Drawing.Size(14, 13)
        Me.pnlRevValve_B.TabIndex = 315
        '
        'lblRevValve_B
        '
        Me.lblRevValve_B.AutoSize = True
        Me.lblRevValve_B.Location = New System.Drawing.Point(0, 0)
        Me.lblRevValve_B.Name = "lblRevValve_B"
        Me.lblRevValve_B.Size = New System.Drawing.Size(14, 13)
        Me.lblRevValve_B.TabIndex = 327
        Me.lblRevValve_B.Text = "B"
        '
        'pnlRevValve_O
        '
        Me.pnlRevValve_O.Controls.Add(Me.lblRevValve_O)
        Me.pnlRevValve_O.Location = New System.Drawing.Point(148, 151)
        Me.pnlRevValve_O.Name = "pnlRevValve_O"
        Me.pnlRevValve_O.Size = New System.Drawing.Size(15, 13)
        Me.pnlRevValve_O.TabIndex = 315
        '
        'lblRevValve_O
        '
        Me.lblRevValve_O.AutoSize = True
        Me.lblRevValve_O.Location = New System.Drawing.Point(0, 0)
        Me.lblRevValve_O.Name = "lblRevValve_O"
        Me.lblRevValve_O.Size = New System.Drawing.Size(15, 13)
        Me.lblRevValve_O.TabIndex = 325
        Me.lblRevValve_O.Text = "O"
        '
        'pnlAux_Off
        '
        Me.pnlAux_Off.Controls.Add(Me.lblAux_Off)
        Me.pnlAux_Off.Location = New System.Drawing.Point(182, 135)
        Me.pnlAux_Off.Name = "pnlAux_Off"
        Me.pnlAux_Off.Size = New System.Drawing.Size(21, 13)
        Me.pnlAux_Off.TabIndex = 315
        '
        'lblAux_Off
        '
        Me.lblAux_Off.AutoSize = True
        Me.lblAux_Off.Location = New System.Drawing.Point(0, 0)
        Me.lblAux_Off.Name = "lblAux_Off"
        Me.lblAux_Off.Size = New System.Drawing.Size(21, 13)
        Me.lblAux_Off.TabIndex = 332
        Me.lblAux_Off.Text = "Off"
        '
        'pnlAux_On
        '
        Me.pnlAux_On.Controls.Add(Me.lblAux_On)
        Me.pnlAux_On.Location = New System.Drawing.Point(141, 135)
        Me.pnlAux_On.Name = "pnlAux_On"
        Me.pnlAux_On.Size = New System.Drawing.Size(21, 13)
        Me.pnlAux_On.TabIndex = 315
        '
        'lblAux_On
        '
        Me.lblAux_On.AutoSize = True
        Me.lblAux_On.Location = New System.Drawing.Point(0, 0)
        Me.lblAux_On.Name = "lblAux_On"
        Me.lblAux_On.Size = New System.Drawing.Size(21, 13)
        Me.lblAux_On.TabIndex = 324
        Me.lblAux_On.Text = "On"
        '
        'pnlHumSpd_Lo
        '
        Me.pnlHumSpd_Lo.Controls.Add(Me.lblHumSpd_Lo)
        Me.pnlHumSpd_Lo.Location = New System.Drawing.Point(182, 119)
        Me.pnlHumSpd_Lo.Name = "pnlHumSpd_Lo"
        Me.pnlHumSpd_Lo.Size = New System.Drawing.Size(19, 13)
        Me.pnlHumSpd_Lo.TabIndex = 315
        '
        'lblHumSpd_Lo
        '
        Me.lblHumSpd_Lo.AutoSize = True
        Me.lblHumSpd_Lo.Location = New System.Drawing.Point(0, 0)
        Me.lblHumSpd_Lo.Name = "lblHumSpd_Lo"
        Me.lblHumSpd_Lo.Size = New System.Drawing.Size(19, 13)
        Me.lblHumSpd_Lo.TabIndex = 334
        Me.lblHumSpd_Lo.Text = "Lo"
        '
        'pnlHumSpd_Hi
        '
        Me.pnlHumSpd_Hi.Controls.Add(Me.lblHumSpd_Hi)
        Me.pnlHumSpd_Hi.Location = New System.Drawing.Point(145, 119)
        Me.pnlHumSpd_Hi.Name = "pnlHumSpd_Hi"
        Me.pnlHumSpd_Hi.Size = New System.Drawing.Size(17, 13)
        Me.pnlHumSpd_Hi.TabIndex = 315
        '
        'lblHumSpd_Hi
        '
        Me.lblHumSpd_Hi.AutoSize = True
        Me.lblHumSpd_Hi.Location = New System.Drawing.Point(0, 0)
        Me.lblHumSpd_Hi.Name = "lblHumSpd_Hi"
        Me.lblHumSpd_Hi.Size = New System.Drawing.Size(17, 13)
        Me.lblHumSpd_Hi.TabIndex = 323
        Me.lblHumSpd_Hi.Text = "Hi"
        '
        'pnlAirCycle_Off
        '
        Me.pnlAirCycle_Off.Controls.Add(Me.lblAirCycle_Off)
        Me.pnlAirCycle_Off.Location = New System.Drawing.Point(182, 103)
        Me.pnlAirCycle_Off.Name = "pnlAirCycle_Off"
        Me.pnlAirCycle_Off.Size = New System.Drawing.Size(21, 13)
        Me.pnlAirCycle_Off.TabIndex = 315
        '
        'lblAirCycle_Off
        '
        Me.lblAirCycle_Off.AutoSize = True
        Me.lblAirCycle_Off.Location = New System.Drawing.Point(0, 0)
        Me.lblAirCycle_Off.Name = "lblAirCycle_Off"
        Me.lblAirCycle_Off.Size = New System.Drawing.Size(21, 13)
        Me.lblAirCycle_Off.TabIndex = 330
        Me.lblAirCycle_Off.Text = "Off"
        '
        'pnlAirCycle_On
        '
        Me.pnlAirCycle_On.Controls.Add(Me.lblAirCycle_On)
        Me.pnlAirCycle_On.Location = New System.Drawing.Point(141, 103)
        Me.pnlAirCycle_On.Name = "pnlAirCycle_On"
        Me.pnlAirCycle_On.Size = New System.Drawing.Size(21, 13)
        Me.pnlAirCycle_On.TabIndex = 315
        '
        'lblAirCycle_On
        '
        Me.lblAirCycle_On.AutoSize = True
        Me.lblAirCycle_On.Location = New System.Drawing.Point(0, 0)
        Me.lblAirCycle_On.Name = "lblAirCycle_On"
        Me.lblAirCycle_On.Size = New System.Drawing.Size(21, 13)
        Me.lblAirCycle_On.TabIndex = 322
        Me.lblAirCycle_On.Text = "On"
        '
        'pnlCapacity_Lo
        '
        Me.pnlCapacity_Lo.Controls.Add(Me.lblCapacity_Lo)
        Me.pnlCapacity_Lo.Location = New System.Drawing.Point(182, 71)
        Me.pnlCapacity_Lo.Name = "pnlCapacity_Lo"
        Me.pnlCapacity_Lo.Size = New System.Drawing.Size(19, 13)
        Me.pnlCapacity_Lo.TabIndex = 315
        '
        'lblCapacity_Lo
        '
        Me.lblCapacity_Lo.AutoSize = True
        Me.lblCapacity_Lo.Location = New System.Drawing.Point(0, 0)
        Me.lblCapacity_Lo.Name = "lblCapacity_Lo"
        Me.lblCapacity_Lo.Size = New System.Drawing.Size(19, 13)
        Me.lblCapacity_Lo.TabIndex = 328
        Me.lblCapacity_Lo.Text = "Lo"
        '
        'pnlCapacity_Hi
        '
        Me.pnlCapacity_Hi.Controls.Add(Me.lblCapacity_Hi)
        Me.pnlCapacity_Hi.Location = New System.Drawing.Point(145, 71)
        Me.pnlCapacity_Hi.Name = "pnlCapacity_Hi"
        Me.pnlCapacity_Hi.Size = New System.Drawing.Size(17, 13)
        Me.pnlCapacity_Hi.TabIndex = 315
        '
        'lblCapacity_Hi
        '
        Me.lblCapacity_Hi.AutoSize = True
        Me.lblCapacity_Hi.Location = New System.Drawing.Point(0, 0)
        Me.lblCapacity_Hi.Name = "lblCapacity_Hi"
        Me.lblCapacity_Hi.Size = New System.Drawing.Size(17, 13)
        Me.lblCapacity_Hi.TabIndex = 290
        Me.lblCapacity_Hi.Text = "Hi"
        '
        'pnlPotableWater_Off
        '
        Me.pnlPotableWater_Off.Controls.Add(Me.lblPotableWater_Off)
        Me.pnlPotableWater_Off.Location = New System.Drawing.Point(182, 55)
        Me.pnlPotableWater_Off.Name = "pnlPotableWater_Off"
        Me.pnlPotableWater_Off.Size = New System.Drawing.Size(21, 13)
        Me.pnlPotableWater_Off.TabIndex = 315
        '
        'lblPotableWater_Off
        '
        Me.lblPotableWater_Off.AutoSize = True
        Me.lblPotableWater_Off.Location = New System.Drawing.Point(0, 0)
        Me.lblPotableWater_Off.Name = "lblPotableWater_Off"
        Me.lblPotableWater_Off.Size = New System.Drawing.Size(21, 13)
        Me.lblPotableWater_Off.TabIndex = 316
        Me.lblPotableWater_Off.Text = "Off"
        '
        'pnlPotableWater_On
        '
        Me.pnlPotableWater_On.Controls.Add(Me.lblPotableWater_On)
        Me.pnlPotableWater_On.Location = New System.Drawing.Point(141, 55)
        Me.pnlPotableWater_On.Name = "pnlPotableWater_On"
        Me.pnlPotableWater_On.Size = New System.Drawing.Size(21, 13)
        Me.pnlPotableWater_On.TabIndex = 315
        '
        'lblPotableWater_On
        '
        Me.lblPotableWater_On.AutoSize = True
        Me.lblPotableWater_On.Location = New System.Drawing.Point(0, 0)
        Me.lblPotableWater_On.Name = "lblPotableWater_On"
        Me.lblPotableWater_On.Size = New System.Drawing.Size(21, 13)
        Me.lblPotableWater_On.TabIndex = 307
        Me.lblPotableWater_On.Text = "On"
        '
        'pnlFollower
        '
        Me.pnlFollower.Controls.Add(Me.lblFollower)
        Me.pnlFollower.Location = New System.Drawing.Point(182, 39)
        Me.pnlFollower.Name = "pnlFollower"
        Me.pnlFollower.Size = New System.Drawing.Size(46, 13)
        Me.pnlFollower.TabIndex = 315
        '
        'lblFollower
        '
        Me.lblFollower.AutoSize = True
        Me.lblFollower.Location = New System.Drawing.Point(0, 0)
        Me.lblFollower.Name = "lblFollower"
        Me.lblFollower.Size = New System.Drawing.Size(46, 13)
        Me.lblFollower.TabIndex = 319
        Me.lblFollower.Text = "Follower"
        '
        'pnlLeader
        '
        Me.pnlLeader.Controls.Add(Me.lblLeader)
        Me.pnlLeader.Location = New System.Drawing.Point(122, 39)
        Me.pnlLeader.Name = "pnlLeader"
        Me.pnlLeader.Size = New System.Drawing.Size(40, 13)
        Me.pnlLeader.TabIndex = 315
        '
        'lblLeader
        '
        Me.lblLeader.AutoSize = True
        Me.lblLeader.Location = New System.Drawing.Point(0, 0)
        Me.lblLeader.Name = "lblLeader"
        Me.lblLeader.Size = New System.Drawing.Size(40, 13)
        Me.lblLeader.TabIndex = 306
        Me.lblLeader.Text = "Leader"
        '
        'pnlBoiler_Primary
        '
        Me.pnlBoiler_Primary.Controls.Add(Me.lblBoiler_Primary)
        Me.pnlBoiler_Primary.Location = New System.Drawing.Point(182, 23)
        Me.pnlBoiler_Primary.Name = "pnlBoiler_Primary"
        Me.pnlBoiler_Primary.Size = New System.Drawing.Size(41, 13)
        Me.pnlBoiler_Primary.TabIndex = 315
        '
        'lblBoiler_Primary
        '
        Me.lblBoiler_Primary.AutoSize = True
        Me.lblBoiler_Primary.Location = New System.Drawing.Point(0, 0)
        Me.lblBoiler_Primary.Name = "lblBoiler_Primary"
        Me.lblBoiler_Primary.Size = New System.Drawing.Size(41, 13)
        Me.lblBoiler_Primary.TabIndex = 317
        Me.lblBoiler_Primary.Text = "Primary"
        '
        'pnlBoiler_E
        '
        Me.pnlBoiler_E.Controls.Add(Me.lblBoiler_E)
        Me.pnlBoiler_E.Location = New System.Drawing.Point(102, 23)
        Me.pnlBoiler_E.Name = "pnlBoiler_E"
        Me.pnlBoiler_E.Size = New System.Drawing.Size(60, 13)
        Me.pnlBoiler_E.TabIndex = 315
        '
        'lblBoiler_E
        '
        Me.lblBoiler_E.AutoSize = True
        Me.lblBoiler_E.Location = New System.Drawing.Point(0, 0)
        Me.lblBoiler_E.Name = "lblBoiler_E"
        Me.lblBoiler_E.Size = New System.Drawing.Size(60, 13)
        Me.lblBoiler_E.TabIndex = 305
        Me.lblBoiler_E.Text = "Emergency"
        '
        'pnl24304860
        '
        Me.pnl24304860.Controls.Add(Me.lbl24304860)
        Me.pnl24304860.Location = New System.Drawing.Point(182, 87)
        Me.pnl24304860.Name = "pnl24304860"
        Me.pnl24304860.Size = New System.Drawing.Size(60, 13)
        Me.pnl24304860.TabIndex = 315
        '
        'lbl24304860
        '
        Me.lbl24304860.AutoSize = True
        Me.lbl24304860.Location = New System.Drawing.Point(0, 0)
        Me.lbl24304860.Name = "lbl24304860"
        Me.lbl24304860.Size = New System.Drawing.Size(60, 13)
        Me.lbl24304860.TabIndex = 317
        Me.lbl24304860.Text = "2430/4860"
        '
        'pnl12183642
        '
        Me.pnl12183642.Controls.Add(Me.lbl12183642)
        Me.pnl12183642.Location = New System.Drawing.Point(102, 87)
        Me.pnl12183642.Name = "pnl12183642"
        Me.pnl12183642.Size = New System.Drawing.Size(60, 13)
        Me.pnl12183642.TabIndex = 315
        '
        'lbl12183642
        '
        Me.lbl12183642.AutoSize = True
        Me.lbl12183642.Location = New System.Drawing.Point(0, 0)
        Me.lbl12183642.Name = "lbl12183642"
        Me.lbl12183642.Size = New System.Drawing.Size(60, 13)
        Me.lbl12183642.TabIndex = 292
        Me.lbl12183642.Text = "1218/3642"
        Me.lbl12183642.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCurrentSetting
        '
        Me.lblCurrentSetting.AutoSize = True
        Me.lblCurrentSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentSetting.Location = New System.Drawing.Point(124, 6)
        Me.lblCurrentSetting.Name = "lblCurrentSetting"
        Me.lblCurrentSetting.Size = New System.Drawing.Size(92, 13)
        Me.lblCurrentSetting.TabIndex = 315
        Me.lblCurrentSetting.Text = "Current Setting"
        Me.lblCurrentSetting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picRevValve
        '
        Me.picRevValve.Location = New System.Drawing.Point(168, 156)
        Me.picRevValve.Name = "picRevValve"
        Me.picRevValve.Size = New System.Drawing.Size(8, 5)
        Me.picRevValve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRevValve.TabIndex = 326
        Me.picRevValve.TabStop = False
        '
        'picChiller
        '
        Me.picChiller.Location = New System.Drawing.Point(168, 47)
        Me.picChiller.Name = "picChiller"
        Me.picChiller.Size = New System.Drawing.Size(8, 5)
        Me.picChiller.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picChiller.TabIndex = 334
        Me.picChiller.TabStop = False
        '
        'lblSwitch
        '
        Me.lblSwitch.AutoSize = True
        Me.lblSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSwitch.Location = New System.Drawing.Point(51, 6)
        Me.lblSwitch.Name = "lblSwitch"
        Me.lblSwitch.Size = New System.Drawing.Size(45, 13)
        Me.lblSwitch.TabIndex = 296
        Me.lblSwitch.Text = "Switch"
        Me.lblSwitch.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picHumSpd
        '
        Me.picHumSpd.Location = New System.Drawing.Point(168, 127)
        Me.picHumSpd.Name = "picHumSpd"
        Me.picHumSpd.Size = New System.Drawing.Size(8, 5)
        Me.picHumSpd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHumSpd.TabIndex = 335
        Me.picHumSpd.TabStop = False
        '
        'picBoiler
        '
        Me.picBoiler.Location = New System.Drawing.Point(168, 31)
        Me.picBoiler.Name = "picBoiler"
        Me.picBoiler.Size = New System.Drawing.Size(8, 5)
        Me.picBoiler.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBoiler.TabIndex = 318
        Me.picBoiler.TabStop = False
        '
        'lblRevValve
        '
        Me.lblRevValve.AutoSize = True
        Me.lblRevValve.Location = New System.Drawing.Point(39, 151)
        Me.lblRevValve.Name = "lblRevValve"
        Me.lblRevValve.Size = New System.Drawing.Size(57, 13)
        Me.lblRevValve.TabIndex = 321
        Me.lblRevValve.Text = "Rev Valve"
        '
        'lblAirCycle
        '
        Me.lblAirCycle.AutoSize = True
        Me.lblAirCycle.Location = New System.Drawing.Point(48, 103)
        Me.lblAirCycle.Name = "lblAirCycle"
        Me.lblAirCycle.Size = New System.Drawing.Size(48, 13)
        Me.lblAirCycle.TabIndex = 318
        Me.lblAirCycle.Text = "Air Cycle"
        '
        'picPotWater
        '
        Me.picPotWater.Location = New System.Drawing.Point(168, 63)
        Me.picPotWater.Name = "picPotWater"
        Me.picPotWater.Size = New System.Drawing.Size(8, 5)
        Me.picPotWater.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPotWater.TabIndex = 315
        Me.picPotWater.TabStop = False
        '
        'lblHumSpd
        '
        Me.lblHumSpd.AutoSize = True
        Me.lblHumSpd.Location = New System.Drawing.Point(45, 119)
        Me.lblHumSpd.Name = "lblHumSpd"
        Me.lblHumSpd.Size = New System.Drawing.Size(51, 13)
        Me.lblHumSpd.TabIndex = 319
        Me.lblHumSpd.Text = "Hum Spd"
        '
        'picCapacity
        '
        Me.picCapacity.Location = New System.Drawing.Point(168, 79)
        Me.picCapacity.Name = "picCapacity"
        Me.picCapacity.Size = New System.Drawing.Size(8, 5)
        Me.picCapacity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCapacity.TabIndex = 329
        Me.picCapacity.TabStop = False
        '
        'lblAux
        '
        Me.lblAux.AutoSize = True
        Me.lblAux.Location = New System.Drawing.Point(2, 135)
        Me.lblAux.Name = "lblAux"
        Me.lblAux.Size = New System.Drawing.Size(94, 13)
        Me.lblAux.TabIndex = 320
        Me.lblAux.Text = "Aux (Enable 3036)"
        '
        'picAux
        '
        Me.picAux.Location = New System.Drawing.Point(168, 143)
        Me.picAux.Name = "picAux"
        Me.picAux.Size = New System.Drawing.Size(8, 5)
        Me.picAux.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAux.TabIndex = 333
        Me.picAux.TabStop = False
        '
        'picModel
        '
        Me.picModel.Location = New System.Drawing.Point(168, 95)
        Me.picModel.Name = "picModel"
        Me.picModel.Size = New System.Drawing.Size(8, 5)
        Me.picModel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picModel.TabIndex = 316
        Me.picModel.TabStop = False
        '
        'lblCapacity
        '
        Me.lblCapacity.AutoSize = True
        Me.lblCapacity.Location = New System.Drawing.Point(48, 71)
        Me.lblCapacity.Name = "lblCapacity"
        Me.lblCapacity.Size = New System.Drawing.Size(48, 13)
        Me.lblCapacity.TabIndex = 281
        Me.lblCapacity.Text = "Capacity"
        '
        'picAirCycle
        '
        Me.picAirCycle.Location = New System.Drawing.Point(168, 111)
        Me.picAirCycle.Name = "picAirCycle"
        Me.picAirCycle.Size = New System.Drawing.Size(8, 5)
        Me.picAirCycle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAirCycle.TabIndex = 331
        Me.picAirCycle.TabStop = False
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(60, 87)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(36, 13)
        Me.lblModel.TabIndex = 282
        Me.lblModel.Text = "Model"
        '
        'lblBoilerPriority
        '
        Me.lblBoilerPriority.AutoSize = True
        Me.lblBoilerPriority.Location = New System.Drawing.Point(63, 23)
        Me.lblBoilerPriority.Name = "lblBoilerPriority"
        Me.lblBoilerPriority.Size = New System.Drawing.Size(33, 13)
        Me.lblBoilerPriority.TabIndex = 298
        Me.lblBoilerPriority.Text = "Boiler"
        '
        'lblChiller
        '
        Me.lblChiller.AutoSize = True
        Me.lblChiller.Location = New System.Drawing.Point(61, 39)
        Me.lblChiller.Name = "lblChiller"
        Me.lblChiller.Size = New System.Drawing.Size(35, 13)
        Me.lblChiller.TabIndex = 299
        Me.lblChiller.Text = "Chiller"
        '
        'lblPotableWater
        '
        Me.lblPotableWater.AutoSize = True
        Me.lblPotableWater.Location = New System.Drawing.Point(41, 55)
        Me.lblPotableWater.Name = "lblPotableWater"
        Me.lblPotableWater.Size = New System.Drawing.Size(55, 13)
        Me.lblPotableWater.TabIndex = 300
        Me.lblPotableWater.Text = "Pot Water"
        '
        'lblHiStatic
        '
        Me.lblHiStatic.AutoSize = True
        Me.lblHiStatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiStatic.ForeColor = System.Drawing.Color.Red
        Me.lblHiStatic.Location = New System.Drawing.Point(7, 590)
        Me.lblHiStatic.Name = "lblHiStatic"
        Me.lblHiStatic.Size = New System.Drawing.Size(271, 26)
        Me.lblHiStatic.TabIndex = 269
        Me.lblHiStatic.Text = "Warning: High Static Pressure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check for disconnected ducts, too many" & _
    " ducts"
        Me.lblHiStatic.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(146, 519)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 215
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(196, 479)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 216
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(96, 479)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 217
        Me.PictureBox4.TabStop = False
        '
        'picRight
        '
        Me.picRight.Image = CType(resources.GetObject("picRight.Image"), System.Drawing.Image)
        Me.picRight.Location = New System.Drawing.Point(159, 505)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(12, 14)
        Me.picRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRight.TabIndex = 221
        Me.picRight.TabStop = False
        '
        'picLeft
        '
        Me.picLeft.Image = CType(resources.GetObject("picLeft.Image"), System.Drawing.Image)
        Me.picLeft.Location = New System.Drawing.Point(182, 490)
        Me.picLeft.Name = "picLeft"
        Me.picLeft.Size = New System.Drawing.Size(14, 12)
        Me.picLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLeft.TabIndex = 222
        Me.picLeft.TabStop = False
        '
        'picDown
        '
        Me.picDown.Image = CType(resources.GetObject("picDown.Image"), System.Drawing.Image)
        Me.picDown.Location = New System.Drawing.Point(132, 490)
        Me.picDown.Name = "picDown"
        Me.picDown.Size = New System.Drawing.Size(14, 12)
        Me.picDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDown.TabIndex = 223
        Me.picDown.TabStop = False
        '
        'picX_horizontal
        '
        Me.picX_horizontal.Image = CType(resources.GetObject("picX_horizontal.Image"), System.Drawing.Image)
        Me.picX_horizontal.Location = New System.Drawing.Point(12, 606)
        Me.picX_horizontal.Name = "picX_horizontal"
        Me.picX_horizontal.Size = New System.Drawing.Size(14, 12)
        Me.picX_horizontal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picX_horizontal.TabIndex = 224
        Me.picX_horizontal.TabStop = False
        Me.picX_horizontal.Visible = False
        '
        'picX_vertical
        '
        Me.picX_vertical.Image = CType(resources.GetObject("picX_vertical.Image"), System.Drawing.Image)
        Me.picX_vertical.Location = New System.Drawing.Point(305, 606)
        Me.picX_vertical.Name = "picX_vertical"
        Me.picX_vertical.Size = New System.Drawing.Size(12, 14)
        Me.picX_vertical.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picX_vertical.TabIndex = 225
        Me.picX_vertical.TabStop = False
        Me.picX_vertical.Visible = False
        '
        'picVertical_Stop
        '
        Me.picVertical_Stop.Image = CType(resources.GetObject("picVertical_Stop.Image"), System.Drawing.Image)
        Me.picVertical_Stop.Location = New System.Drawing.Point(287, 606)
        Me.picVertical_Stop.Name = "picVertical_Stop"
        Me.picVertical_Stop.Size = New System.Drawing.Size(12, 14)
        Me.picVertical_Stop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVertical_Stop.TabIndex = 226
        Me.picVertical_Stop.TabStop = False
        Me.picVertical_Stop.Visible = False
        '
        'picHorizontal_Stop
        '
        Me.picHorizontal_Stop.Image = CType(resources.GetObject("picHorizontal_Stop.Image"), System.Drawing.Image)
        Me.picHorizontal_Stop.Location = New System.Drawing.Point(32, 606)
        Me.picHorizontal_Stop.Name = "picHorizontal_Stop"
        Me.picHorizontal_Stop.Size = New System.Drawing.Size(14, 12)
        Me.picHorizontal_Stop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHorizontal_Stop.TabIndex = 227
        Me.picHorizontal_Stop.TabStop = False
        Me.picHorizontal_Stop.Visible = False
        '
        'picHorizontal_Left
        '
        Me.picHorizontal_Left.Image = CType(resources.GetObject("picHorizontal_Left.Image"), System.Drawing.Image)
        Me.picHorizontal_Left.Location = New System.Drawing.Point(52, 606)
        Me.picHorizontal_Left.Name = "picHorizontal_Left"
        Me.picHorizontal_Left.Size = New System.Drawing.Size(14, 12)
        Me.picHorizontal_Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHorizontal_Left.TabIndex = 228
        Me.picHorizontal_Left.TabStop = False
        Me.picHorizontal_Left.Visible = False
        '
        'picHorizontal_Right
        '
        Me.picHorizontal_Right.Image = CType(resources.GetObject("picHorizontal_Right.Image"), System.Drawing.Image)
        Me.picHorizontal_Right.Location = New System.Drawing.Point(72, 606)
        Me.picHorizontal_Right.Name = "picHorizontal_Right"
        Me.picHorizontal_Right.Size = New System.Drawing.Size(14, 12)
        Me.picHorizontal_Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHorizontal_Right.TabIndex = 229
        Me.picHorizontal_Right.TabStop = False
        Me.picHorizontal_Right.Visible = False
        '
        'picVertical_Down
        '
        Me.picVertical_Down.Image = CType(resources.GetObject("picVertical_Down.Image"), System.Drawing.Image)
        Me.picVertical_Down.Location = New System.Drawing.Point(267, 606)
        Me.picVertical_Down.Name = "picVertical_Down"
        Me.picVertical_Down.Size = New System.Drawing.Size(14, 14)
        Me.picVertical_Down.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVertical_Down.TabIndex = 230
        Me.picVertical_Down.TabStop = False
        Me.picVertical_Down.Visible = False
        '
        'picUSB
        '
        Me.picUSB.Image = CType(resources.GetObject("picUSB.Image"), System.Drawing.Image)
        Me.picUSB.Location = New System.Drawing.Point(146, 477)
        Me.picUSB.Name = "picUSB"
        Me.picUSB.Size = New System.Drawing.Size(36, 36)
        Me.picUSB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUSB.TabIndex = 231
        Me.picUSB.TabStop = False
        '
        'lblErrorMessage
        '
        Me.lblErrorMessage.AutoSize = True
        Me.lblErrorMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorMessage.ForeColor = System.Drawing.Color.Red
        Me.lblErrorMessage.Location = New System.Drawing.Point(7, 538)
        Me.lblErrorMessage.Name = "lblErrorMessage"
        Me.lblErrorMessage.Size = New System.Drawing.Size(285, 52)
        Me.lblErrorMessage.TabIndex = 232
        Me.lblErrorMessage.Text = "USB board is faulty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SCB is not powered or faulty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SCB cable" & _
    " not connected or faulty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ECM configuration program needs to be restarted"
        Me.lblErrorMessage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblErrorMessage.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2147483647
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 20
        '
        'lblInput0
        '
        Me.lblInput0.AutoSize = True
        Me.lblInput0.Location = New System.Drawing.Point(0, 37)
        Me.lblInput0.Name = "lblInput0"
        Me.lblInput0.Size = New System.Drawing.Size(30, 13)
        Me.lblInput0.TabIndex = 280
        Me.lblInput0.Text = "input"
        Me.lblInput0.Visible = False
        '
        'lblOldInput
        '
        Me.lblOldInput.AutoSize = True
        Me.lblOldInput.Location = New System.Drawing.Point(0, 24)
        Me.lblOldInput.Name = "lblOldInput"
        Me.lblOldInput.Size = New System.Drawing.Size(47, 13)
        Me.lblOldInput.TabIndex = 281
        Me.lblOldInput.Text = "old input"
        Me.lblOldInput.Visible = False
        '
        'lblInput1
        '
        Me.lblInput1.AutoSize = True
        Me.lblInput1.Location = New System.Drawing.Point(0, 50)
        Me.lblInput1.Name = "lblInput1"
        Me.lblInput1.Size = New System.Drawing.Size(30, 13)
        Me.lblInput1.TabIndex = 282
        Me.lblInput1.Text = "input"
        Me.lblInput1.Visible = False
        '
        'lblInput2
        '
        Me.lblInput2.AutoSize = True
        Me.lblInput2.Location = New System.Drawing.Point(0, 63)
        Me.lblInput2.Name = "lblInput2"
        Me.lblInput2.Size = New System.Drawing.Size(30, 13)
        Me.lblInput2.TabIndex = 283
        Me.lblInput2.Text = "input"
        Me.lblInput2.Visible = False
        '
        'lblInput3
        '
        Me.lblInput3.AutoSize = True
        Me.lblInput3.Location = New System.Drawing.Point(0, 76)
        Me.lblInput3.Name = "lblInput3"
        Me.lblInput3.Size = New System.Drawing.Size(30, 13)
        Me.lblInput3.TabIndex = 284
        Me.lblInput3.Text = "input"
        Me.lblInput3.Visible = False
        '
        'lblTimeOut
        '
        Me.lblTimeOut.AutoSize = True
        Me.lblTimeOut.Location = New System.Drawing.Point(0, 89)
        Me.lblTimeOut.Name = "lblTimeOut"
        Me.lblTimeOut.Size = New System.Drawing.Size(43, 13)
        Me.lblTimeOut.TabIndex = 285
        Me.lblTimeOut.Text = "timeOut"
        Me.lblTimeOut.Visible = False
        '
        'lblAcceptAsIs
        '
        Me.lblAcceptAsIs.AutoSize = True
        Me.lblAcceptAsIs.Location = New System.Drawing.Point(0, 102)
        Me.lblAcceptAsIs.Name = "lblAcceptAsIs"
        Me.lblAcceptAsIs.Size = New System.Drawing.Size(60, 13)
        Me.lblAcceptAsIs.TabIndex = 286
        Me.lblAcceptAsIs.Text = "acceptAsIs"
        Me.lblAcceptAsIs.Visible = False
        '
        'lblVersionNumber
        '
        Me.lblVersionNumber.AutoSize = True
        Me.lblVersionNumber.Location = New System.Drawing.Point(295, 128)
        Me.lblVersionNumber.Name = "lblVersionNumber"
        Me.lblVersionNumber.Size = New System.Drawing.Size(22, 13)
        Me.lblVersionNumber.TabIndex = 287
        Me.lblVersionNumber.Text = "3.3"
        Me.lblVersionNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblVersionNumber.Visible = False
        '
        'Comm1
        '
        Me.Comm1.CommPort = 1
        Me.Comm1.DTREnable = True
        Me.Comm1.EOFChar = CType(26, Byte)
        Me.Comm1.EOFEnable = False
        Me.Comm1.Handshaking = Comm64.FLOWTYPES.NONE
        Me.Comm1.InBufferSize = 4096
        Me.Comm1.InputLen = 0
        Me.Comm1.NullDisgard = False
        Me.Comm1.OutBufferSize = 4096
        Me.Comm1.ParentForm = Me
        Me.Comm1.ParityReplace = Global.Microsoft.VisualBasic.ChrW(63)
        Me.Comm1.rThreshold = 1
        Me.Comm1.RTSEnable = True
        Me.Comm1.RxTimeout = 0
        Me.Comm1.Settings = "4800,n,8,1"
        Me.Comm1.sThreshold = 1
        Me.Comm1.TxTimeout = 0
        '
        'picSpinning
        '
        Me.picSpinning.Image = CType(resources.GetObject("picSpinning.Image"), System.Drawing.Image)
        Me.picSpinning.Location = New System.Drawing.Point(10, 519)
        Me.picSpinning.Name = "picSpinning"
        Me.picSpinning.Size = New System.Drawing.Size(16, 16)
        Me.picSpinning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSpinning.TabIndex = 288
        Me.picSpinning.TabStop = False
        Me.picSpinning.Visible = False
        '
        'ECM_Configuration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(329, 625)
        Me.Controls.Add(Me.picSpinning)
        Me.Controls.Add(Me.lblSCB)
        Me.Controls.Add(Me.lblVersionNumber)
        Me.Controls.Add(Me.lblAcceptAsIs)
        Me.Controls.Add(Me.lblTimeOut)
        Me.Controls.Add(Me.lblInput3)
        Me.Controls.Add(Me.lblInput2)
        Me.Controls.Add(Me.lblInput1)
        Me.Controls.Add(Me.lblOldInput)
        Me.Controls.Add(Me.lblInput0)
        Me.Controls.Add(Me.picDown)
        Me.Controls.Add(Me.picVertical_Down)
        Me.Controls.Add(Me.picHorizontal_Right)
        Me.Controls.Add(Me.picHorizontal_Left)
        Me.Controls.Add(Me.picHorizontal_Stop)
        Me.Controls.Add(Me.picVertical_Stop)
        Me.Controls.Add(Me.picX_vertical)
        Me.Controls.Add(Me.picX_horizontal)
        Me.Controls.Add(Me.picLeft)
        Me.Controls.Add(Me.picRight)
        Me.Controls.Add(Me.lblVB)
        Me.Controls.Add(Me.lblUnableToOpen)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CmbCommPort)
        Me.Controls.Add(Me.lblCommPort)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.picUSB)
        Me.Controls.Add(Me.lblECMotor)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblErrorMessage)
        Me.Controls.Add(Me.lblHiStatic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(12, 12)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "ECM_Configuration"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ECMConfig 4.6"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabNormal.ResumeLayout(False)
        Me.tabNormal.PerformLayout()
        Me.pnlAirCycleASHRAE.ResumeLayout(False)
        Me.pnlAirCycleASHRAE.PerformLayout()
        Me.pnl4000.ResumeLayout(False)
        Me.pnl3036.ResumeLayout(False)
        Me.pnl3036.PerformLayout()
        Me.pnl2430.ResumeLayout(False)
        Me.pnl2430.PerformLayout()
        Me.pnl3642.ResumeLayout(False)
        Me.pnl3642.PerformLayout()
        Me.pnl4860.ResumeLayout(False)
        Me.pnl4860.PerformLayout()
        Me.pnl1218.ResumeLayout(False)
        Me.pnl1218.PerformLayout()
        Me.pnlE.ResumeLayout(False)
        Me.pnlE.PerformLayout()
        CType(Me.nudRequestedE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRequestedLimitE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlW2.ResumeLayout(False)
        Me.pnlW2.PerformLayout()
        CType(Me.nudRequestedW2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRequestedLimitW2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlW1.ResumeLayout(False)
        Me.pnlW1.PerformLayout()
        CType(Me.nudRequestedW1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRequestedLimitW1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlY2.ResumeLayout(False)
        Me.pnlY2.PerformLayout()
        CType(Me.nudRequestedY2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRequestedLimitY2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlY1.ResumeLayout(False)
        Me.pnlY1.PerformLayout()
        CType(Me.nudRequestedY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRequestedLimitY1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlG.ResumeLayout(False)
        Me.pnlG.PerformLayout()
        CType(Me.nudRequestedG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRequestedLimitG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAirCycle.ResumeLayout(False)
        Me.tabAirCycle.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.nudActualFreshAir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSquareFeet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOccupants, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBedroom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFreshAir, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSwitches.ResumeLayout(False)
        Me.tabSwitches.PerformLayout()
        CType(Me.picSwitchRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwitchLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlRevValve_B.ResumeLayout(False)
        Me.pnlRevValve_B.PerformLayout()
        Me.pnlRevValve_O.ResumeLayout(False)
        Me.pnlRevValve_O.PerformLayout()
        Me.pnlAux_Off.ResumeLayout(False)
        Me.pnlAux_Off.PerformLayout()
        Me.pnlAux_On.ResumeLayout(False)
        Me.pnlAux_On.PerformLayout()
        Me.pnlHumSpd_Lo.ResumeLayout(False)
        Me.pnlHumSpd_Lo.PerformLayout()
        Me.pnlHumSpd_Hi.ResumeLayout(False)
        Me.pnlHumSpd_Hi.PerformLayout()
        Me.pnlAirCycle_Off.ResumeLayout(False)
        Me.pnlAirCycle_Off.PerformLayout()
        Me.pnlAirCycle_On.ResumeLayout(False)
        Me.pnlAirCycle_On.PerformLayout()
        Me.pnlCapacity_Lo.ResumeLayout(False)
        Me.pnlCapacity_Lo.PerformLayout()
        Me.pnlCapacity_Hi.ResumeLayout(False)
        Me.pnlCapacity_Hi.PerformLayout()
        Me.pnlPotableWater_Off.ResumeLayout(False)
        Me.pnlPotableWater_Off.PerformLayout()
        Me.pnlPotableWater_On.ResumeLayout(False)
        Me.pnlPotableWater_On.PerformLayout()
        Me.pnlFollower.ResumeLayout(False)
        Me.pnlFollower.PerformLayout()
        Me.pnlLeader.ResumeLayout(False)
        Me.pnlLeader.PerformLayout()
        Me.pnlBoiler_Primary.ResumeLayout(False)
        Me.pnlBoiler_Primary.PerformLayout()
        Me.pnlBoiler_E.ResumeLayout(False)
        Me.pnlBoiler_E.PerformLayout()
        Me.pnl24304860.ResumeLayout(False)
        Me.pnl24304860.PerformLayout()
        Me.pnl12183642.ResumeLayout(False)
        Me.pnl12183642.PerformLayout()
        CType(Me.picRevValve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChiller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHumSpd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoiler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPotWater, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCapacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAirCycle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX_horizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX_vertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVertical_Stop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHorizontal_Stop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHorizontal_Left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHorizontal_Right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVertical_Down, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpinning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
