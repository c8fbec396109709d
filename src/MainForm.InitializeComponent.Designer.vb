<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CellsOUT = New System.Windows.Forms.Label()
        Me.CheckFastAVG = New System.Windows.Forms.CheckBox()
        Me.TempLabel = New System.Windows.Forms.Label()
        Me.ManualPWM = New System.Windows.Forms.NumericUpDown()
        Me.TempOUT = New System.Windows.Forms.Label()
        Me.BPPWM2 = New System.Windows.Forms.NumericUpDown()
        Me.StartFuelOUT = New System.Windows.Forms.Label()
        Me.SetCh1Cells = New System.Windows.Forms.NumericUpDown()
        Me.SlaveModeBut = New System.Windows.Forms.Button()
        Me.MenuOUT = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BattPosOUT = New System.Windows.Forms.Label()
        Me.CheckShuntFET = New System.Windows.Forms.CheckBox()
        Me.TabFirmware = New System.Windows.Forms.TabPage()
        Me.ShowLog = New System.Windows.Forms.Button()
        Me.UpdateFirm = New System.Windows.Forms.Button()
        Me.FirmwareOUT = New System.Windows.Forms.Label()
        Me.FirmwareList = New System.Windows.Forms.ListBox()
        Me.FirmwareBox = New System.Windows.Forms.TextBox()
        Me.TabSupply = New System.Windows.Forms.TabPage()
        Me.WattsMOUT = New System.Windows.Forms.Label()
        Me.SupplyWattsMLabel = New System.Windows.Forms.Label()
        Me.SupplyCLimitList = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SupplyMOUT = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPresets = New System.Windows.Forms.TabPage()
        Me.TabIR = New System.Windows.Forms.TabPage()
        Me.mOhmBox = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.mOhm8MOUT = New System.Windows.Forms.Label()
        Me.mOhm8MLabel = New System.Windows.Forms.Label()
        Me.mOhm7MOUT = New System.Windows.Forms.Label()
        Me.mOhm7MLabel = New System.Windows.Forms.Label()
        Me.mOhm6MOUT = New System.Windows.Forms.Label()
        Me.mOhm6MLabel = New System.Windows.Forms.Label()
        Me.mOhm5MOUT = New System.Windows.Forms.Label()
        Me.mOhm5MLabel = New System.Windows.Forms.Label()
        Me.mOhm4MOUT = New System.Windows.Forms.Label()
        Me.mOhm4MLabel = New System.Windows.Forms.Label()
        Me.mOhm3MOUT = New System.Windows.Forms.Label()
        Me.mOhm3MLabel = New System.Windows.Forms.Label()
        Me.mOhm2MOUT = New System.Windows.Forms.Label()
        Me.mOhm2MLabel = New System.Windows.Forms.Label()
        Me.mOhm1MOUT = New System.Windows.Forms.Label()
        Me.mOhm1MLabel = New System.Windows.Forms.Label()
        Me.TabCell = New System.Windows.Forms.TabPage()
        Me.ReducedAmps = New System.Windows.Forms.Label()
        Me.CurrentMOUT = New System.Windows.Forms.Label()
        Me.TimerOUT = New System.Windows.Forms.Label()
        Me.PackSumMOUT = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.SetAmpsMOUT = New System.Windows.Forms.Label()
        Me.ColdWeatherOUT = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Fuel1MOUT = New System.Windows.Forms.Label()
        Me.Fuel1MLabel = New System.Windows.Forms.Label()
        Me.Battery4MOUT = New System.Windows.Forms.Label()
        Me.Batt4MLabel = New System.Windows.Forms.Label()
        Me.Battery3MOUT = New System.Windows.Forms.Label()
        Me.Batt3MLabel = New System.Windows.Forms.Label()
        Me.Battery2MOUT = New System.Windows.Forms.Label()
        Me.Batt2MLabel = New System.Windows.Forms.Label()
        Me.CurrentMLabel = New System.Windows.Forms.Label()
        Me.Battery1MOUT = New System.Windows.Forms.Label()
        Me.Batt1MLabel = New System.Windows.Forms.Label()
        Me.ChargerTabs = New System.Windows.Forms.TabControl()
        Me.PresetsPanel = New System.Windows.Forms.Panel()
        Me.Preset1NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum1 = New System.Windows.Forms.Label()
        Me.PresetT17Break = New System.Windows.Forms.Label()
        Me.PresetT18Break = New System.Windows.Forms.Label()
        Me.PresetT20Break = New System.Windows.Forms.Label()
        Me.PresetT19Break = New System.Windows.Forms.Label()
        Me.ShowCells = New System.Windows.Forms.CheckBox()
        Me.CheckUseNodes = New System.Windows.Forms.CheckBox()
        Me.NameL2Sec = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.FileExit = New System.Windows.Forms.MenuItem()
        Me.LibraryFileRestorePresets = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.LibraryEmail = New System.Windows.Forms.MenuItem()
        Me.ShowBypassPercent = New System.Windows.Forms.MenuItem()
        Me.CVTimeoutLabel = New System.Windows.Forms.Label()
        Me.CVTimeoutList = New System.Windows.Forms.ComboBox()
        Me.PresetT21NameL2 = New System.Windows.Forms.Label()
        Me.PresetT21ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT21NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT21Chem = New System.Windows.Forms.Label()
        Me.PresetNumT21 = New System.Windows.Forms.Label()
        Me.PresetT21Break = New System.Windows.Forms.Label()
        Me.PresetT33NameL2 = New System.Windows.Forms.Label()
        Me.PresetT33ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT33NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT33Chem = New System.Windows.Forms.Label()
        Me.PresetNumT33 = New System.Windows.Forms.Label()
        Me.PresetT33Break = New System.Windows.Forms.Label()
        Me.PresetT32NameL2 = New System.Windows.Forms.Label()
        Me.PresetT32ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT32NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT32Chem = New System.Windows.Forms.Label()
        Me.PresetNumT32 = New System.Windows.Forms.Label()
        Me.PresetT32Break = New System.Windows.Forms.Label()
        Me.PresetT31NameL2 = New System.Windows.Forms.Label()
        Me.PresetT31ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT31NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT31Chem = New System.Windows.Forms.Label()
        Me.Cell8mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell9mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell10mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell11mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell12mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell13mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell14mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell15mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell16mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UploadGraph = New System.Windows.Forms.Button()
        Me.SaveWebBut = New System.Windows.Forms.Button()
        Me.RechargeableDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CycleLife80DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DownloadInstruction = New System.Windows.Forms.TextBox()
        Me.ManualTermLabel = New System.Windows.Forms.Label()
        Me.ManualTermList = New System.Windows.Forms.ComboBox()
        Me.SlowAvgAmpsOUT = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataSetChg = New FENVOVO.DataSetChg()
        Me.CustomFuelLabel = New System.Windows.Forms.Label()
        Me.CustomFuelList = New System.Windows.Forms.ComboBox()
        Me.GraphChangedOUT = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.WebPresetsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetWeb = New FENVOVO.DataSetWeb()
        Me.DeleteDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DschCRatingDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PackCapacityList = New System.Windows.Forms.TextBox()
        Me.WebFilter = New System.Windows.Forms.ComboBox()
        Me.DischargeProfileLabel = New System.Windows.Forms.Label()
        Me.DischargeProfileList = New System.Windows.Forms.ComboBox()
        Me.CheckAmpsDschRange = New System.Windows.Forms.CheckBox()
        Me.CheckRegenEnable = New System.Windows.Forms.CheckBox()
        Me.RegenVSetOUT = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.SupplyOUT2 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LSupplyOUT = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.RegenDschFailedMOUT = New System.Windows.Forms.Label()
        Me.SafetyChgStopList = New System.Windows.Forms.ComboBox()
        Me.SafetyChgStopLabel = New System.Windows.Forms.Label()
        Me.TreeViewWeb = New System.Windows.Forms.TreeView()
        Me.GenerateFuelOUT = New System.Windows.Forms.Label()
        Me.CellsSPanel = New System.Windows.Forms.Panel()
        Me.Batt5SLabel = New System.Windows.Forms.Label()
        Me.Battery3SOUT = New System.Windows.Forms.Label()
        Me.CyclesSLabel = New System.Windows.Forms.Label()
        Me.Battery4SOUT = New System.Windows.Forms.Label()
        Me.CyclesSOUT = New System.Windows.Forms.Label()
        Me.Batt1SLabel = New System.Windows.Forms.Label()
        Me.Batt8SLabel = New System.Windows.Forms.Label()
        Me.Battery1SOUT = New System.Windows.Forms.Label()
        Me.Batt7SLabel = New System.Windows.Forms.Label()
        Me.CurrentSLabel = New System.Windows.Forms.Label()
        Me.Battery6SOUT = New System.Windows.Forms.Label()
        Me.Batt2SLabel = New System.Windows.Forms.Label()
        Me.Batt6SLabel = New System.Windows.Forms.Label()
        Me.Battery2SOUT = New System.Windows.Forms.Label()
        Me.Battery5SOUT = New System.Windows.Forms.Label()
        Me.PresetNumT31 = New System.Windows.Forms.Label()
        Me.PresetT31Break = New System.Windows.Forms.Label()
        Me.PresetT30NameL2 = New System.Windows.Forms.Label()
        Me.PresetT29NameL2 = New System.Windows.Forms.Label()
        Me.PresetT30ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT29ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT30NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT29NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT29Chem = New System.Windows.Forms.Label()
        Me.PresetT30Chem = New System.Windows.Forms.Label()
        Me.PresetNumT30 = New System.Windows.Forms.Label()
        Me.PresetNumT29 = New System.Windows.Forms.Label()
        Me.PresetT30Break = New System.Windows.Forms.Label()
        Me.PresetT29Break = New System.Windows.Forms.Label()
        Me.PresetT28NameL2 = New System.Windows.Forms.Label()
        Me.PresetT28ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT28NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT28Chem = New System.Windows.Forms.Label()
        Me.PresetNumT28 = New System.Windows.Forms.Label()
        Me.PresetT28Break = New System.Windows.Forms.Label()
        Me.PresetT27NameL2 = New System.Windows.Forms.Label()
        Me.PresetT27ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT27NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT27Chem = New System.Windows.Forms.Label()
        Me.PresetNumT27 = New System.Windows.Forms.Label()
        Me.PresetT27Break = New System.Windows.Forms.Label()
        Me.PresetT26NameL2 = New System.Windows.Forms.Label()
        Me.PresetT26ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT26NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT26Chem = New System.Windows.Forms.Label()
        Me.Batt3SLabel = New System.Windows.Forms.Label()
        Me.Batt4SLabel = New System.Windows.Forms.Label()
        Me.Battery8SOUT = New System.Windows.Forms.Label()
        Me.Battery7SOUT = New System.Windows.Forms.Label()
        Me.Fuel1SLabel = New System.Windows.Forms.Label()
        Me.BypassSHeader = New System.Windows.Forms.Label()
        Me.Fuel1SOUT = New System.Windows.Forms.Label()
        Me.VoltsSHeader = New System.Windows.Forms.Label()
        Me.SetAmpsSLabel = New System.Windows.Forms.Label()
        Me.SetAmpsSOUT = New System.Windows.Forms.Label()
        Me.PackSumSLabel = New System.Windows.Forms.Label()
        Me.PackSumSOUT = New System.Windows.Forms.Label()
        Me.CurrentSOUT = New System.Windows.Forms.Label()
        Me.SupplySPanel = New System.Windows.Forms.Panel()
        Me.RegenDschFailedSOUT = New System.Windows.Forms.Label()
        Me.SupplySLabel = New System.Windows.Forms.Label()
        Me.SupplySOUT = New System.Windows.Forms.Label()
        Me.SupplyWattsSLabel = New System.Windows.Forms.Label()
        Me.PowerStatusSOUT = New System.Windows.Forms.Label()
        Me.WattsSOUT = New System.Windows.Forms.Label()
        Me.PowerStatusSLabel = New System.Windows.Forms.Label()
        Me.SupplyMPanel = New System.Windows.Forms.Panel()
        Me.StartSupplyOUT = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.FileBackupLibrary = New System.Windows.Forms.MenuItem()
        Me.HelpSubmit = New System.Windows.Forms.MenuItem()
        Me.MaxCellOUT = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.RegenMaxAmpsList = New System.Windows.Forms.ComboBox()
        Me.BatteryCutOffList = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.BatteryCLimitList = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.BatteryTypeList = New System.Windows.Forms.ComboBox()
        Me.RegenVSetList = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.BatteryEnabled = New System.Windows.Forms.CheckBox()
        Me.SupplyEnabled = New System.Windows.Forms.CheckBox()
        Me.WarnDOD = New System.Windows.Forms.CheckBox()
        Me.EnableRegen = New System.Windows.Forms.CheckBox()
        Me.Battery24VOUT = New System.Windows.Forms.Label()
        Me.OEMPasswordOUT = New System.Windows.Forms.Label()
        Me.ActivateOEM = New System.Windows.Forms.MenuItem()
        Me.ChooseSource = New System.Windows.Forms.CheckBox()
        Me.CCCVDschLabel = New System.Windows.Forms.Label()
        Me.CCCVDschList = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.StartModeOUT = New System.Windows.Forms.Label()
        Me.ToolsMenu = New System.Windows.Forms.MenuItem()
        Me.ToolsGenerateFuel = New System.Windows.Forms.MenuItem()
        Me.SuppressUseBananas = New System.Windows.Forms.CheckBox()
        Me.CellsSlaveNumBox = New System.Windows.Forms.ComboBox()
        Me.VROffsetOUT = New System.Windows.Forms.Label()
        Me.VROffsetLabel = New System.Windows.Forms.Label()
        Me.IRMPanel = New System.Windows.Forms.Panel()
        Me.IRSPanel = New System.Windows.Forms.Panel()
        Me.IRSlaveNumBox = New System.Windows.Forms.ComboBox()
        Me.mOhm8SLabel = New System.Windows.Forms.Label()
        Me.mOhm1SLabel = New System.Windows.Forms.Label()
        Me.mOhm1SOUT = New System.Windows.Forms.Label()
        Me.mOhm8SOUT = New System.Windows.Forms.Label()
        Me.mOhm2SLabel = New System.Windows.Forms.Label()
        Me.mOhm2SOUT = New System.Windows.Forms.Label()
        Me.mOhm7SOUT = New System.Windows.Forms.Label()
        Me.mOhm3SLabel = New System.Windows.Forms.Label()
        Me.mOhm7SLabel = New System.Windows.Forms.Label()
        Me.mOhm3SOUT = New System.Windows.Forms.Label()
        Me.mOhm6SOUT = New System.Windows.Forms.Label()
        Me.PresetNumT26 = New System.Windows.Forms.Label()
        Me.PresetT26Break = New System.Windows.Forms.Label()
        Me.PresetT25NameL2 = New System.Windows.Forms.Label()
        Me.PresetT24NameL2 = New System.Windows.Forms.Label()
        Me.PresetT25ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT24ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT25NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT24NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT24Chem = New System.Windows.Forms.Label()
        Me.PresetT25Chem = New System.Windows.Forms.Label()
        Me.PresetNumT25 = New System.Windows.Forms.Label()
        Me.PresetNumT24 = New System.Windows.Forms.Label()
        Me.PresetT25Break = New System.Windows.Forms.Label()
        Me.PresetT24Break = New System.Windows.Forms.Label()
        Me.PresetT23NameL2 = New System.Windows.Forms.Label()
        Me.PresetT23ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT23NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT23Chem = New System.Windows.Forms.Label()
        Me.PresetNumT23 = New System.Windows.Forms.Label()
        Me.PresetT23Break = New System.Windows.Forms.Label()
        Me.PresetT22NameL2 = New System.Windows.Forms.Label()
        Me.PresetT22ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT22NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT22Chem = New System.Windows.Forms.Label()
        Me.PresetNumT22 = New System.Windows.Forms.Label()
        Me.PresetT22Break = New System.Windows.Forms.Label()
        Me.PresetT50NameL2 = New System.Windows.Forms.Label()
        Me.PresetT49NameL2 = New System.Windows.Forms.Label()
        Me.PresetT50ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT49ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT50NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT49NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT49Chem = New System.Windows.Forms.Label()
        Me.PresetT50Chem = New System.Windows.Forms.Label()
        Me.PresetNumT50 = New System.Windows.Forms.Label()
        Me.PresetNumT49 = New System.Windows.Forms.Label()
        Me.PresetT50Break = New System.Windows.Forms.Label()
        Me.PresetT49Break = New System.Windows.Forms.Label()
        Me.PresetT48NameL2 = New System.Windows.Forms.Label()
        Me.PresetT48ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT48NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT48Chem = New System.Windows.Forms.Label()
        Me.PresetNumT48 = New System.Windows.Forms.Label()
        Me.PresetT48Break = New System.Windows.Forms.Label()
        Me.PresetT47NameL2 = New System.Windows.Forms.Label()
        Me.PresetT47ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT47NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT47Chem = New System.Windows.Forms.Label()
        Me.PresetNumT47 = New System.Windows.Forms.Label()
        Me.PresetT47Break = New System.Windows.Forms.Label()
        Me.PresetT46NameL2 = New System.Windows.Forms.Label()
        Me.PresetT46ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT46NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT46Chem = New System.Windows.Forms.Label()
        Me.PresetNumT46 = New System.Windows.Forms.Label()
        Me.PresetT46Break = New System.Windows.Forms.Label()
        Me.PresetT45NameL2 = New System.Windows.Forms.Label()
        Me.PresetT44NameL2 = New System.Windows.Forms.Label()
        Me.PresetT45ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT44ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT45NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT44NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT44Chem = New System.Windows.Forms.Label()
        Me.PresetT45Chem = New System.Windows.Forms.Label()
        Me.PresetNumT45 = New System.Windows.Forms.Label()
        Me.PresetNumT44 = New System.Windows.Forms.Label()
        Me.PresetT45Break = New System.Windows.Forms.Label()
        Me.PresetT44Break = New System.Windows.Forms.Label()
        Me.PresetT43NameL2 = New System.Windows.Forms.Label()
        Me.PresetT43ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT43NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT43Chem = New System.Windows.Forms.Label()
        Me.PresetNumT43 = New System.Windows.Forms.Label()
        Me.PresetT43Break = New System.Windows.Forms.Label()
        Me.PresetT42NameL2 = New System.Windows.Forms.Label()
        Me.PresetT42ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT42NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT42Chem = New System.Windows.Forms.Label()
        Me.PresetNumT42 = New System.Windows.Forms.Label()
        Me.PresetT42Break = New System.Windows.Forms.Label()
        Me.PresetT41NameL2 = New System.Windows.Forms.Label()
        Me.PresetT41ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT41NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT41Chem = New System.Windows.Forms.Label()
        Me.PresetNumT41 = New System.Windows.Forms.Label()
        Me.PresetT41Break = New System.Windows.Forms.Label()
        Me.PresetT40NameL2 = New System.Windows.Forms.Label()
        Me.PresetT39NameL2 = New System.Windows.Forms.Label()
        Me.PresetT40ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT39ShowList = New System.Windows.Forms.ComboBox()
        Me.BPPWM8 = New System.Windows.Forms.NumericUpDown()
        Me.BP56But = New System.Windows.Forms.Button()
        Me.BPPWM5 = New System.Windows.Forms.NumericUpDown()
        Me.BPPWM6 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.BattNegOUT = New System.Windows.Forms.Label()
        Me.EndDischargeLabel = New System.Windows.Forms.Label()
        Me.EndDischargeList = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CyclesMOUT = New System.Windows.Forms.Label()
        Me.CellDetectMinVLabel = New System.Windows.Forms.Label()
        Me.CellDetectMinVList = New System.Windows.Forms.ComboBox()
        Me.AutoDetectMaxVList = New System.Windows.Forms.ComboBox()
        Me.AutoDetectMaxVLabel = New System.Windows.Forms.Label()
        Me.SupplyCutOffList = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DSCHPWMBut = New System.Windows.Forms.Button()
        Me.ManualDSCHPWM = New System.Windows.Forms.NumericUpDown()
        Me.Inc5mALabel = New System.Windows.Forms.Label()
        Me.Inc5mAList = New System.Windows.Forms.ComboBox()
        Me.CoolDownLabel = New System.Windows.Forms.Label()
        Me.CoolDownList = New System.Windows.Forms.ComboBox()
        Me.NodeChargingOUT = New System.Windows.Forms.Label()
        Me.EuropeanDecimal = New System.Windows.Forms.CheckBox()
        Me.CellDecimals = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CellsMPanel = New System.Windows.Forms.Panel()
        Me.PowerStatusMOUT = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.EndBut = New System.Windows.Forms.Button()
        Me.QuietCharging = New System.Windows.Forms.CheckBox()
        Me.MeasuredDutyOUT = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Debug316OUT = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Debug216OUT = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabWeb = New System.Windows.Forms.TabPage()
        Me.DataGridWeb = New System.Windows.Forms.DataGridView()
        Me.TabData = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.FileClose = New System.Windows.Forms.MenuItem()
        Me.FileSave = New System.Windows.Forms.MenuItem()
        Me.TabErrorLog = New System.Windows.Forms.TabPage()
        Me.DataGridErrors = New System.Windows.Forms.DataGridView()
        Me.PresetDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DownloadErrorsBut = New System.Windows.Forms.Button()
        Me.LCDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorLogBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetLog = New FENVOVO.DataSetLog()
        Me.ErrorLogFilter = New System.Windows.Forms.ComboBox()
        Me.DeleteDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColdWeatherVoltsLabel = New System.Windows.Forms.Label()
        Me.ColdWeatherVoltsList = New System.Windows.Forms.ComboBox()
        Me.PresetsChangedOUT = New System.Windows.Forms.Label()
        Me.GraphingUpdate = New System.Windows.Forms.MenuItem()
        Me.Update1Sec = New System.Windows.Forms.MenuItem()
        Me.Update10Sec = New System.Windows.Forms.MenuItem()
        Me.Update60Sec = New System.Windows.Forms.MenuItem()
        Me.Update120Sec = New System.Windows.Forms.MenuItem()
        Me.UnbalAutoCellLimitList = New System.Windows.Forms.ComboBox()
        Me.UnbalAutoCellLimitLabel = New System.Windows.Forms.Label()
        Me.Add8mVList = New System.Windows.Forms.ComboBox()
        Me.Add8mVLabel = New System.Windows.Forms.Label()
        Me.TabPCErrorLog = New System.Windows.Forms.TabPage()
        Me.DataGridPCErrors = New System.Windows.Forms.DataGridView()
        Me.DownloadPCErrorsBut = New System.Windows.Forms.Button()
        Me.IDNumDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateTimeDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IgnoreErrorDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FirmwareDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PCVersionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OSVersionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CommentsDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PossibleCauseDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResolutionDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteDataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NoDataCNTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExceptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PCErrorLogBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataDataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.AhrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CyclesRunDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DownloadPresetsBut = New System.Windows.Forms.Button()
        Me.SaveErrorBut = New System.Windows.Forms.Button()
        Me.FileUploadSeparator = New System.Windows.Forms.MenuItem()
        Me.AvgOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell1OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell2OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell3OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell4OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell5OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell6OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell7OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell8OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell9OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell10OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell11OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell12OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell13OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell14OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell15OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell16OhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NamePlateAhrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CycleLifeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgmOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell1mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell2mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell3mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell4mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell5mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell6mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell7mOhmsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SelreDex = New System.Windows.Forms.CheckBox()
        Me.mOhm4SLabel = New System.Windows.Forms.Label()
        Me.mOhm6SLabel = New System.Windows.Forms.Label()
        Me.mOhm4SOUT = New System.Windows.Forms.Label()
        Me.mOhm5SOUT = New System.Windows.Forms.Label()
        Me.mOhm5SLabel = New System.Windows.Forms.Label()
        Me.SupplySlaveNumBox = New System.Windows.Forms.ComboBox()
        Me.TechSlaveNumBox = New System.Windows.Forms.ComboBox()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.FileExport = New System.Windows.Forms.MenuItem()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.QuickStart = New System.Windows.Forms.CheckBox()
        Me.FileOpenGraphPreset = New System.Windows.Forms.MenuItem()
        Me.EditMenu = New System.Windows.Forms.MenuItem()
        Me.EditCopy = New System.Windows.Forms.MenuItem()
        Me.EditCut = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.EditPaste = New System.Windows.Forms.MenuItem()
        Me.ExportCBA = New System.Windows.Forms.MenuItem()
        Me.ExportText = New System.Windows.Forms.MenuItem()
        Me.DateTimeDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FirmwareDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorTextDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CommentsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResolutionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PossibleCauseDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerialNumberDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserNameDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrandNameDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChemDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RunningDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.HasGraphDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IgnoreErrorDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ModeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresetNumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorNumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDNumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorCNTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveCNTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContactInfoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CVBadPackLabel = New System.Windows.Forms.Label()
        Me.CVBadPackList = New System.Windows.Forms.ComboBox()
        Me.GraphBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReadingNow = New System.Windows.Forms.Label()
        Me.DataFilter = New System.Windows.Forms.ComboBox()
        Me.TabInfo = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.StartDateTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SlaveNumDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresetLCDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotesDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SinglePackDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UseNodesDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UseFuelDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.GenerateFuelDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ChemistryDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgVoltsDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschVoltsDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschAhrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgCDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschCDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CellsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PSLimitDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BananasConnectedDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OptimizedFastChargeDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CRC32DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FirmwareDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataIntervalDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChargeAhrCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DischargeAhrCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgChgVoltsCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgChgAmpsCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ManualAmpsCyc1DataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AvgDschAmpsCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgDschVoltsCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgIRCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgCCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschCCyc1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChargeAhrCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DischargeAhrCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgChgVoltsCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgChgAmpsCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ManualAmpsCyc2DataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AvgDschAmpsCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgDschVoltsCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgIRCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgCCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgMinCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschCCyc2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChargeAhrCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DischargeAhrCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgChgVoltsCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgChgAmpsCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ManualAmpsCycLDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AvgDschAmpsCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgDschVoltsCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgIRCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgCCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschCCycLDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CycLastDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DischargeAhrCycMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CycMaxDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CyclesDecreasedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PercentRemainingDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AhrPerCycleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RowsCalculatedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CalculatedErrorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PersetVerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LCD1DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LCD2DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RatedCapacityDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomFuelDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PresetDataDataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.InfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IRExpOUT = New System.Windows.Forms.Label()
        Me.CellsExpOUT = New System.Windows.Forms.Label()
        Me.SupplyExpOUT = New System.Windows.Forms.Label()
        Me.NodataCntOUT = New System.Windows.Forms.Label()
        Me.BadFramesCRCOUT = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.HelpOptions = New System.Windows.Forms.Button()
        Me.HelpFirmware = New System.Windows.Forms.Button()
        Me.HelpSupply = New System.Windows.Forms.Button()
        Me.HelpPresets = New System.Windows.Forms.Button()
        Me.HelpIR = New System.Windows.Forms.Button()
        Me.HelpCells = New System.Windows.Forms.Button()
        Me.HelpErrors = New System.Windows.Forms.Button()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.HelpView = New System.Windows.Forms.MenuItem()
        Me.HelpManual = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.TotalCLimitOUT = New System.Windows.Forms.Label()
        Me.TotalRegenMaxAmpsOUT = New System.Windows.Forms.Label()
        Me.TotalBatteryCLimitOUT = New System.Windows.Forms.Label()
        Me.ProductionReady2 = New System.Windows.Forms.Label()
        Me.DateTimeDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SlaveNumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CycleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SupplyVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LSupplyVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SupplyAmpsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SecTimerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgCellVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MaxCellVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgIRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FallBackVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CVStartedDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SlowAmpsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgAmpsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FastAmpsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SetAmpsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AhrINDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AhrOUTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PackVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgPackVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fuel1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SumErrorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell1VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell2VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell3VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell4VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell5VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell6VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell7VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell8VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell9VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell10VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell11VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell12VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell13VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell14VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell15VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell16VoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell1IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell2IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell3IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell4IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell5IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell6IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell7IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresetT2NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNumT1 = New System.Windows.Forms.Label()
        Me.PresetT1NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum25 = New System.Windows.Forms.Label()
        Me.Preset25NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum24 = New System.Windows.Forms.Label()
        Me.Preset24NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum23 = New System.Windows.Forms.Label()
        Me.Preset23NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum22 = New System.Windows.Forms.Label()
        Me.Preset22NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum21 = New System.Windows.Forms.Label()
        Me.Preset21NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum20 = New System.Windows.Forms.Label()
        Me.Preset20NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum19 = New System.Windows.Forms.Label()
        Me.Preset19NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum18 = New System.Windows.Forms.Label()
        Me.Preset18NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum17 = New System.Windows.Forms.Label()
        Me.Preset17NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum16 = New System.Windows.Forms.Label()
        Me.Preset16NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum15 = New System.Windows.Forms.Label()
        Me.Preset15NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum14 = New System.Windows.Forms.Label()
        Me.Preset14NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum13 = New System.Windows.Forms.Label()
        Me.Preset13NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum12 = New System.Windows.Forms.Label()
        Me.Preset12NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum11 = New System.Windows.Forms.Label()
        Me.Preset11NameL1 = New System.Windows.Forms.TextBox()
        Me.CellsLabel = New System.Windows.Forms.Label()
        Me.DischargeVoltsLabel = New System.Windows.Forms.Label()
        Me.CellsList = New System.Windows.Forms.ComboBox()
        Me.DischargeVoltsList = New System.Windows.Forms.ComboBox()
        Me.MaxAmpsList = New System.Windows.Forms.ComboBox()
        Me.MaxAmpsLabel = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Preset1ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT4ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT3ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT2ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT1ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset25ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset24ShowList = New System.Windows.Forms.ComboBox()
        Me.Cell8IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell9IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell10IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell11IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell12IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell13IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell14IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell15IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cell16IRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP1PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP2PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP3PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP4PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP5PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP6PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP7PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP8PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP9PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP10PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP11PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP12PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP13PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP14PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP15PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BP16PWMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debug1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debug2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debug3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DisableNetwork = New System.Windows.Forms.CheckBox()
        Me.CountErrorBut = New System.Windows.Forms.Button()
        Me.BalDischargeLabel = New System.Windows.Forms.Label()
        Me.BalDischargeList = New System.Windows.Forms.ComboBox()
        Me.StartPacksLabel = New System.Windows.Forms.Label()
        Me.StartPacksList = New System.Windows.Forms.ComboBox()
        Me.BrandNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RatedCapacityDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgMinutesDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cyc80DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomFuelDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DschAhOUTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AvgDschVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPerWhDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChemistryDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InternalResDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CRC32DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChargeCRateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChgVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ManufacturerLinkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DistributorLinkDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPerCellDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WhPerCellDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TestedByDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HasGraphDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.HasPresetDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LCD1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LCD2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresetVerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChargerDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CopyCNTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PresetDataDataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TempTestedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschCRateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DschVoltsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CyclesTestedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XHNodeWiring = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.AhOutMLabel = New System.Windows.Forms.Label()
        Me.AhOutMOUT = New System.Windows.Forms.Label()
        Me.AhInMLabel = New System.Windows.Forms.Label()
        Me.AhInMOUT = New System.Windows.Forms.Label()
        Me.AhOutSLabel = New System.Windows.Forms.Label()
        Me.AhOutSOUT = New System.Windows.Forms.Label()
        Me.AhInSLabel = New System.Windows.Forms.Label()
        Me.AhInSOUT = New System.Windows.Forms.Label()
        Me.DisableGraphing = New System.Windows.Forms.MenuItem()
        Me.HelpPowerCalc = New System.Windows.Forms.MenuItem()
        Me.HKing = New System.Windows.Forms.CheckBox()
        Me.Firmware19KBS = New System.Windows.Forms.CheckBox()
        Me.FatboyWarning = New System.Windows.Forms.LinkLabel()
        Me.DisableCompression = New System.Windows.Forms.MenuItem()
        Me.ErrorBox = New System.Windows.Forms.TextBox()
        Me.Preset23ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset22ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset21ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset20ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset19ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset18ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset17ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset16ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset15ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset14ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset13ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset12ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset11ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset10ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset9ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset8ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset7ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset6ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset5ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset4ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset3ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset2ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetTabs = New System.Windows.Forms.TabControl()
        Me.CellDetection = New System.Windows.Forms.TabPage()
        Me.BalanceStartVoltsLabel = New System.Windows.Forms.Label()
        Me.BalanceStartVoltsList = New System.Windows.Forms.ComboBox()
        Me.BalAmpsLimitLabel = New System.Windows.Forms.Label()
        Me.BalAmpsLimitList = New System.Windows.Forms.ComboBox()
        Me.BalSetPointLabel = New System.Windows.Forms.Label()
        Me.BalSetPointList = New System.Windows.Forms.ComboBox()
        Me.SafetyChgDiffLabel = New System.Windows.Forms.Label()
        Me.SafetyChgDiffList = New System.Windows.Forms.ComboBox()
        Me.DischargeAmpsLabel = New System.Windows.Forms.Label()
        Me.DischargeAmpsList = New System.Windows.Forms.ComboBox()
        Me.FrequencyList = New System.Windows.Forms.ComboBox()
        Me.ChargeVoltsList = New System.Windows.Forms.ComboBox()
        Me.ChargeVoltsLabel = New System.Windows.Forms.Label()
        Me.CyclesLabel = New System.Windows.Forms.Label()
        Me.CyclesList = New System.Windows.Forms.ComboBox()
        Me.FrequencyLabel = New System.Windows.Forms.Label()
        Me.BalanceModeList = New System.Windows.Forms.ComboBox()
        Me.BalanceModeLabel = New System.Windows.Forms.Label()
        Me.Termination = New System.Windows.Forms.TabPage()
        Me.TermModeLabel = New System.Windows.Forms.Label()
        Me.TermModeList = New System.Windows.Forms.ComboBox()
        Me.CVTerminationLabel = New System.Windows.Forms.Label()
        Me.CVTerminationList = New System.Windows.Forms.ComboBox()
        Me.PeakDetSkipMinLabel = New System.Windows.Forms.Label()
        Me.PeakDetSkipMinList = New System.Windows.Forms.ComboBox()
        Me.FallbackVoltsLabel = New System.Windows.Forms.Label()
        Me.FallbackVoltsList = New System.Windows.Forms.ComboBox()
        Me.ChargeAmpsLabel = New System.Windows.Forms.Label()
        Me.ChargeAmpsList = New System.Windows.Forms.ComboBox()
        Me.MaxAutoAmpsLabel = New System.Windows.Forms.Label()
        Me.MaxAutoAmpsList = New System.Windows.Forms.ComboBox()
        Me.StartAutoAmpsLabel = New System.Windows.Forms.Label()
        Me.StartAutoAmpsList = New System.Windows.Forms.ComboBox()
        Me.ZeroChargeList = New System.Windows.Forms.ComboBox()
        Me.ZeroChargeLabel = New System.Windows.Forms.Label()
        Me.RequireNodesList = New System.Windows.Forms.ComboBox()
        Me.RequireNodesLabel = New System.Windows.Forms.Label()
        Me.PackCapacityLabel = New System.Windows.Forms.Label()
        Me.Charge = New System.Windows.Forms.TabPage()
        Me.Discharge = New System.Windows.Forms.TabPage()
        Me.Balance = New System.Windows.Forms.TabPage()
        Me.General = New System.Windows.Forms.TabPage()
        Me.OptimizationList = New System.Windows.Forms.ComboBox()
        Me.OptimizationLabel = New System.Windows.Forms.Label()
        Me.LockPresetList = New System.Windows.Forms.ComboBox()
        Me.LockPresetLabel = New System.Windows.Forms.Label()
        Me.ShowValidatedList = New System.Windows.Forms.ComboBox()
        Me.ShowValidatedLabel = New System.Windows.Forms.Label()
        Me.Screens = New System.Windows.Forms.TabPage()
        Me.Fuel = New System.Windows.Forms.TabPage()
        Me.Screen2List = New System.Windows.Forms.ComboBox()
        Me.Screen3List = New System.Windows.Forms.ComboBox()
        Me.Screen4List = New System.Windows.Forms.ComboBox()
        Me.Screen5List = New System.Windows.Forms.ComboBox()
        Me.Screen6List = New System.Windows.Forms.ComboBox()
        Me.Screen7List = New System.Windows.Forms.ComboBox()
        Me.Screen0List = New System.Windows.Forms.ComboBox()
        Me.Screen1List = New System.Windows.Forms.ComboBox()
        Me.CreatedONLabel = New System.Windows.Forms.Label()
        Me.CreatedONList = New System.Windows.Forms.ComboBox()
        Me.PowerModeLabel = New System.Windows.Forms.Label()
        Me.PowerModeList = New System.Windows.Forms.ComboBox()
        Me.AutoAmpsModeLabel = New System.Windows.Forms.Label()
        Me.AutoAmpsModeList = New System.Windows.Forms.ComboBox()
        Me.Safety = New System.Windows.Forms.TabPage()
        Me.CellDetectMaxVLabel = New System.Windows.Forms.Label()
        Me.CellDetectMaxVList = New System.Windows.Forms.ComboBox()
        Me.DischargeModeLabel = New System.Windows.Forms.Label()
        Me.DischargeModeList = New System.Windows.Forms.ComboBox()
        Me.BeepAtLabel = New System.Windows.Forms.Label()
        Me.BeepAtList = New System.Windows.Forms.ComboBox()
        Me.UnbalCellLimitLabel = New System.Windows.Forms.Label()
        Me.UnbalCellLimitList = New System.Windows.Forms.ComboBox()
        Me.CellOverVoltageLabel = New System.Windows.Forms.Label()
        Me.CellOverVoltageList = New System.Windows.Forms.ComboBox()
        Me.BalanceCSETLabel = New System.Windows.Forms.Label()
        Me.BalanceCSETList = New System.Windows.Forms.ComboBox()
        Me.BalanceSpeed16xLabel = New System.Windows.Forms.Label()
        Me.BalanceSpeed16xList = New System.Windows.Forms.ComboBox()
        Me.LowVoltRestoreALabel = New System.Windows.Forms.Label()
        Me.LowVoltRestoreAList = New System.Windows.Forms.ComboBox()
        Me.LowVoltRestoreLabel = New System.Windows.Forms.Label()
        Me.LowVoltRestoreList = New System.Windows.Forms.ComboBox()
        Me.SafetyChgAmpsList = New System.Windows.Forms.ComboBox()
        Me.SafetyChgAmpsLabel = New System.Windows.Forms.Label()
        Me.Port1OPEN = New System.Windows.Forms.Label()
        Me.Preset1Chem = New System.Windows.Forms.Label()
        Me.PresetT5ShowList = New System.Windows.Forms.ComboBox()
        Me.Preset8Chem = New System.Windows.Forms.Label()
        Me.Preset2Chem = New System.Windows.Forms.Label()
        Me.Preset3Chem = New System.Windows.Forms.Label()
        Me.Preset4Chem = New System.Windows.Forms.Label()
        Me.Preset5Chem = New System.Windows.Forms.Label()
        Me.Preset6Chem = New System.Windows.Forms.Label()
        Me.Preset7Chem = New System.Windows.Forms.Label()
        Me.PresetT4Chem = New System.Windows.Forms.Label()
        Me.Preset9Chem = New System.Windows.Forms.Label()
        Me.Preset10Chem = New System.Windows.Forms.Label()
        Me.Preset11Chem = New System.Windows.Forms.Label()
        Me.Preset12Chem = New System.Windows.Forms.Label()
        Me.Preset13Chem = New System.Windows.Forms.Label()
        Me.Preset14Chem = New System.Windows.Forms.Label()
        Me.Preset15Chem = New System.Windows.Forms.Label()
        Me.Preset16Chem = New System.Windows.Forms.Label()
        Me.Preset17Chem = New System.Windows.Forms.Label()
        Me.Preset18Chem = New System.Windows.Forms.Label()
        Me.Preset19Chem = New System.Windows.Forms.Label()
        Me.Preset20Chem = New System.Windows.Forms.Label()
        Me.Preset21Chem = New System.Windows.Forms.Label()
        Me.Preset22Chem = New System.Windows.Forms.Label()
        Me.Preset23Chem = New System.Windows.Forms.Label()
        Me.Preset24Chem = New System.Windows.Forms.Label()
        Me.Preset25Chem = New System.Windows.Forms.Label()
        Me.PresetT1Chem = New System.Windows.Forms.Label()
        Me.PresetT2Chem = New System.Windows.Forms.Label()
        Me.PresetT3Chem = New System.Windows.Forms.Label()
        Me.PresetT5Chem = New System.Windows.Forms.Label()
        Me.ChemistryLabel = New System.Windows.Forms.Label()
        Me.ChemistryList = New System.Windows.Forms.ComboBox()
        Me.FileOpenPreset = New System.Windows.Forms.MenuItem()
        Me.FileSavePreset = New System.Windows.Forms.MenuItem()
        Me.FileImportFuelTable = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.PresetGeneral = New System.Windows.Forms.Label()
        Me.PresetDetection = New System.Windows.Forms.Label()
        Me.PresetCharge = New System.Windows.Forms.Label()
        Me.PresetBalance = New System.Windows.Forms.Label()
        Me.PresetTermination = New System.Windows.Forms.Label()
        Me.PresetDischarge = New System.Windows.Forms.Label()
        Me.PresetScreens = New System.Windows.Forms.Label()
        Me.PresetFuel = New System.Windows.Forms.Label()
        Me.PresetSafety = New System.Windows.Forms.Label()
        Me.NiCdDetectionLabel = New System.Windows.Forms.Label()
        Me.NiCdDetectionList = New System.Windows.Forms.ComboBox()
        Me.DschTimeOutLabel = New System.Windows.Forms.Label()
        Me.DschTimeOutList = New System.Windows.Forms.ComboBox()
        Me.FuelTable0Label = New System.Windows.Forms.Label()
        Me.FuelTable0List = New System.Windows.Forms.ComboBox()
        Me.FuelTable40Label = New System.Windows.Forms.Label()
        Me.FuelTable40List = New System.Windows.Forms.ComboBox()
        Me.FuelTable30Label = New System.Windows.Forms.Label()
        Me.FuelTable30List = New System.Windows.Forms.ComboBox()
        Me.FuelTable20Label = New System.Windows.Forms.Label()
        Me.FuelTable20List = New System.Windows.Forms.ComboBox()
        Me.FuelTable10Label = New System.Windows.Forms.Label()
        Me.FuelTable10List = New System.Windows.Forms.ComboBox()
        Me.ChgOffsetLabel = New System.Windows.Forms.Label()
        Me.ChgOffsetList = New System.Windows.Forms.ComboBox()
        Me.FuelTable100Label = New System.Windows.Forms.Label()
        Me.FuelTable100List = New System.Windows.Forms.ComboBox()
        Me.FuelTable90Label = New System.Windows.Forms.Label()
        Me.FuelTable90List = New System.Windows.Forms.ComboBox()
        Me.FuelTable80Label = New System.Windows.Forms.Label()
        Me.FuelTable80List = New System.Windows.Forms.ComboBox()
        Me.FuelTable70Label = New System.Windows.Forms.Label()
        Me.FuelTable70List = New System.Windows.Forms.ComboBox()
        Me.FuelTable60Label = New System.Windows.Forms.Label()
        Me.FuelTable60List = New System.Windows.Forms.ComboBox()
        Me.FuelTable50Label = New System.Windows.Forms.Label()
        Me.FuelTable50List = New System.Windows.Forms.ComboBox()
        Me.BalChargeLabel = New System.Windows.Forms.Label()
        Me.BalChargeList = New System.Windows.Forms.ComboBox()
        Me.BalDeadBandLabel = New System.Windows.Forms.Label()
        Me.BalDeadBandList = New System.Windows.Forms.ComboBox()
        Me.VGain2PList = New System.Windows.Forms.ComboBox()
        Me.VGain2PLabel = New System.Windows.Forms.Label()
        Me.ImportFuelfromPreset = New System.Windows.Forms.MenuItem()
        Me.FileBackupPresets = New System.Windows.Forms.MenuItem()
        Me.FileRestorePresets = New System.Windows.Forms.MenuItem()
        Me.ViewOptions = New System.Windows.Forms.MenuItem()
        Me.CellDisplayOptions = New System.Windows.Forms.MenuItem()
        Me.ShowBalanceCurrent = New System.Windows.Forms.MenuItem()
        Me.ShowChargeCurrent = New System.Windows.Forms.MenuItem()
        Me.PresetNumT5 = New System.Windows.Forms.Label()
        Me.PresetNumT4 = New System.Windows.Forms.Label()
        Me.PresetNumT3 = New System.Windows.Forms.Label()
        Me.PresetNumT2 = New System.Windows.Forms.Label()
        Me.PresetNumT20 = New System.Windows.Forms.Label()
        Me.PresetNumT19 = New System.Windows.Forms.Label()
        Me.PresetNumT18 = New System.Windows.Forms.Label()
        Me.PresetNumT17 = New System.Windows.Forms.Label()
        Me.PresetT20ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT19ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT18ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT17ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT20NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT19NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT18NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT17NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT17Chem = New System.Windows.Forms.Label()
        Me.PresetT18Chem = New System.Windows.Forms.Label()
        Me.PresetT19Chem = New System.Windows.Forms.Label()
        Me.PresetT20Chem = New System.Windows.Forms.Label()
        Me.PresetNumT16 = New System.Windows.Forms.Label()
        Me.PresetT16ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT16NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNumT15 = New System.Windows.Forms.Label()
        Me.PresetNumT14 = New System.Windows.Forms.Label()
        Me.PresetNumT13 = New System.Windows.Forms.Label()
        Me.PresetNumT12 = New System.Windows.Forms.Label()
        Me.PresetT15ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT14ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT13ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT12ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT15NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT14NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT13NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT12NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT12Chem = New System.Windows.Forms.Label()
        Me.PresetT13Chem = New System.Windows.Forms.Label()
        Me.PresetT14Chem = New System.Windows.Forms.Label()
        Me.PresetT15Chem = New System.Windows.Forms.Label()
        Me.PresetNumT11 = New System.Windows.Forms.Label()
        Me.PresetT11ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT11NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNumT10 = New System.Windows.Forms.Label()
        Me.PresetNumT9 = New System.Windows.Forms.Label()
        Me.Screen9Example = New System.Windows.Forms.TextBox()
        Me.Screen8Example = New System.Windows.Forms.TextBox()
        Me.Screen7Example = New System.Windows.Forms.TextBox()
        Me.Screen6Example = New System.Windows.Forms.TextBox()
        Me.Screen5Example = New System.Windows.Forms.TextBox()
        Me.Screen4Example = New System.Windows.Forms.TextBox()
        Me.Screen3Example = New System.Windows.Forms.TextBox()
        Me.Screen2Example = New System.Windows.Forms.TextBox()
        Me.Screen9HideList = New System.Windows.Forms.ComboBox()
        Me.Screen9List = New System.Windows.Forms.ComboBox()
        Me.Screen8HideList = New System.Windows.Forms.ComboBox()
        Me.Screen8List = New System.Windows.Forms.ComboBox()
        Me.Screen10Example = New System.Windows.Forms.TextBox()
        Me.Screen10HideList = New System.Windows.Forms.ComboBox()
        Me.Screen10List = New System.Windows.Forms.ComboBox()
        Me.Screen11Example = New System.Windows.Forms.TextBox()
        Me.Screen11HideList = New System.Windows.Forms.ComboBox()
        Me.Screen11List = New System.Windows.Forms.ComboBox()
        Me.AutoTrickleLabel = New System.Windows.Forms.Label()
        Me.AutoTrickleList = New System.Windows.Forms.ComboBox()
        Me.Screen0Number = New System.Windows.Forms.Label()
        Me.Screen11Number = New System.Windows.Forms.Label()
        Me.Screen10Number = New System.Windows.Forms.Label()
        Me.Screen9Number = New System.Windows.Forms.Label()
        Me.Screen8Number = New System.Windows.Forms.Label()
        Me.Screen7Number = New System.Windows.Forms.Label()
        Me.Screen6Number = New System.Windows.Forms.Label()
        Me.Screen5Number = New System.Windows.Forms.Label()
        Me.Screen4Number = New System.Windows.Forms.Label()
        Me.Screen3Number = New System.Windows.Forms.Label()
        Me.Screen2Number = New System.Windows.Forms.Label()
        Me.Screen1Number = New System.Windows.Forms.Label()
        Me.Properties = New System.Windows.Forms.TabPage()
        Me.PresetProperties = New System.Windows.Forms.Label()
        Me.ScrollSPD = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PresetNumT8 = New System.Windows.Forms.Label()
        Me.PresetNumT7 = New System.Windows.Forms.Label()
        Me.PresetT10ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT9ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT8ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT7ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT10NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT9NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT8NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT7NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT7Chem = New System.Windows.Forms.Label()
        Me.PresetT8Chem = New System.Windows.Forms.Label()
        Me.PresetT9Chem = New System.Windows.Forms.Label()
        Me.PresetT10Chem = New System.Windows.Forms.Label()
        Me.PresetNumT6 = New System.Windows.Forms.Label()
        Me.PresetT6ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT6NameL1 = New System.Windows.Forms.TextBox()
        Me.Preset1NameL2 = New System.Windows.Forms.Label()
        Me.Preset2NameL2 = New System.Windows.Forms.Label()
        Me.Preset3NameL2 = New System.Windows.Forms.Label()
        Me.Preset4NameL2 = New System.Windows.Forms.Label()
        Me.Preset5NameL2 = New System.Windows.Forms.Label()
        Me.Preset18NameL2 = New System.Windows.Forms.Label()
        Me.Preset17NameL2 = New System.Windows.Forms.Label()
        Me.Preset16NameL2 = New System.Windows.Forms.Label()
        Me.Preset10NameL2 = New System.Windows.Forms.Label()
        Me.Preset9NameL2 = New System.Windows.Forms.Label()
        Me.Preset8NameL2 = New System.Windows.Forms.Label()
        Me.Preset7NameL2 = New System.Windows.Forms.Label()
        Me.Preset6NameL2 = New System.Windows.Forms.Label()
        Me.Preset15NameL2 = New System.Windows.Forms.Label()
        Me.StoreChgDschLabel = New System.Windows.Forms.Label()
        Me.StoreChgDschList = New System.Windows.Forms.ComboBox()
        Me.PresetT15NameL2 = New System.Windows.Forms.Label()
        Me.PresetT14NameL2 = New System.Windows.Forms.Label()
        Me.PresetT13NameL2 = New System.Windows.Forms.Label()
        Me.PresetT12NameL2 = New System.Windows.Forms.Label()
        Me.PresetT11NameL2 = New System.Windows.Forms.Label()
        Me.PresetT10NameL2 = New System.Windows.Forms.Label()
        Me.PresetT9NameL2 = New System.Windows.Forms.Label()
        Me.PresetT8NameL2 = New System.Windows.Forms.Label()
        Me.PresetT7NameL2 = New System.Windows.Forms.Label()
        Me.PresetT6NameL2 = New System.Windows.Forms.Label()
        Me.PresetT5NameL2 = New System.Windows.Forms.Label()
        Me.PresetT4NameL2 = New System.Windows.Forms.Label()
        Me.PresetT3NameL2 = New System.Windows.Forms.Label()
        Me.PresetT2NameL2 = New System.Windows.Forms.Label()
        Me.PresetT1NameL2 = New System.Windows.Forms.Label()
        Me.PresetT19NameL2 = New System.Windows.Forms.Label()
        Me.PresetT18NameL2 = New System.Windows.Forms.Label()
        Me.PresetT17NameL2 = New System.Windows.Forms.Label()
        Me.PresetT16NameL2 = New System.Windows.Forms.Label()
        Me.PresetT20NameL2 = New System.Windows.Forms.Label()
        Me.Preset1Break = New System.Windows.Forms.Label()
        Me.Preset3Break = New System.Windows.Forms.Label()
        Me.Preset2Break = New System.Windows.Forms.Label()
        Me.Preset17Break = New System.Windows.Forms.Label()
        Me.Preset5Break = New System.Windows.Forms.Label()
        Me.Preset4Break = New System.Windows.Forms.Label()
        Me.Preset6Break = New System.Windows.Forms.Label()
        Me.Preset7Break = New System.Windows.Forms.Label()
        Me.Preset8Break = New System.Windows.Forms.Label()
        Me.Preset9Break = New System.Windows.Forms.Label()
        Me.Preset10Break = New System.Windows.Forms.Label()
        Me.Preset11Break = New System.Windows.Forms.Label()
        Me.Preset12Break = New System.Windows.Forms.Label()
        Me.Preset13Break = New System.Windows.Forms.Label()
        Me.Preset14Break = New System.Windows.Forms.Label()
        Me.Preset15Break = New System.Windows.Forms.Label()
        Me.Preset16Break = New System.Windows.Forms.Label()
        Me.PresetT6Break = New System.Windows.Forms.Label()
        Me.Preset18Break = New System.Windows.Forms.Label()
        Me.Preset19Break = New System.Windows.Forms.Label()
        Me.Preset20Break = New System.Windows.Forms.Label()
        Me.Preset21Break = New System.Windows.Forms.Label()
        Me.Preset22Break = New System.Windows.Forms.Label()
        Me.Preset23Break = New System.Windows.Forms.Label()
        Me.Preset24Break = New System.Windows.Forms.Label()
        Me.Preset25Break = New System.Windows.Forms.Label()
        Me.PresetT2Break = New System.Windows.Forms.Label()
        Me.PresetT1Break = New System.Windows.Forms.Label()
        Me.PresetT3Break = New System.Windows.Forms.Label()
        Me.PresetT4Break = New System.Windows.Forms.Label()
        Me.PresetT5Break = New System.Windows.Forms.Label()
        Me.PresetT7Break = New System.Windows.Forms.Label()
        Me.PresetT8Break = New System.Windows.Forms.Label()
        Me.PresetT9Break = New System.Windows.Forms.Label()
        Me.PresetT10Break = New System.Windows.Forms.Label()
        Me.PresetT11Break = New System.Windows.Forms.Label()
        Me.PresetT13Break = New System.Windows.Forms.Label()
        Me.PresetT12Break = New System.Windows.Forms.Label()
        Me.PresetT14Break = New System.Windows.Forms.Label()
        Me.PresetT15Break = New System.Windows.Forms.Label()
        Me.PresetT16Break = New System.Windows.Forms.Label()
        Me.Preset14NameL2 = New System.Windows.Forms.Label()
        Me.Preset13NameL2 = New System.Windows.Forms.Label()
        Me.Preset12NameL2 = New System.Windows.Forms.Label()
        Me.Preset11NameL2 = New System.Windows.Forms.Label()
        Me.Preset20NameL2 = New System.Windows.Forms.Label()
        Me.Preset19NameL2 = New System.Windows.Forms.Label()
        Me.Preset25NameL2 = New System.Windows.Forms.Label()
        Me.Preset24NameL2 = New System.Windows.Forms.Label()
        Me.Preset23NameL2 = New System.Windows.Forms.Label()
        Me.Preset22NameL2 = New System.Windows.Forms.Label()
        Me.Preset21NameL2 = New System.Windows.Forms.Label()
        Me.PresetT6Chem = New System.Windows.Forms.Label()
        Me.PresetT11Chem = New System.Windows.Forms.Label()
        Me.PresetT16Chem = New System.Windows.Forms.Label()
        Me.ChecksumLabel = New System.Windows.Forms.Label()
        Me.ChecksumList = New System.Windows.Forms.ComboBox()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.LibraryFileOpenPreset = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.VerifyChecksums = New System.Windows.Forms.Button()
        Me.LibraryFileRestoreTasks = New System.Windows.Forms.MenuItem()
        Me.FLOPS = New System.Windows.Forms.Button()
        Me.RequireBalanceDoneLabel = New System.Windows.Forms.Label()
        Me.RequireBalanceDoneList = New System.Windows.Forms.ComboBox()
        Me.VerifyCellsMinutesLabel = New System.Windows.Forms.Label()
        Me.VerifyCellsMinutesList = New System.Windows.Forms.ComboBox()
        Me.StopCellsChangeList = New System.Windows.Forms.ComboBox()
        Me.StopCellsChangeLabel = New System.Windows.Forms.Label()
        Me.ChgTimeOutLabel = New System.Windows.Forms.Label()
        Me.ChgTimeOutList = New System.Windows.Forms.ComboBox()
        Me.TrickleTimeoutLabel = New System.Windows.Forms.Label()
        Me.TrickleTimeoutList = New System.Windows.Forms.ComboBox()
        Me.TrickleCurrentLabel = New System.Windows.Forms.Label()
        Me.TrickleCurrentList = New System.Windows.Forms.ComboBox()
        Me.TrickleOnlyLabel = New System.Windows.Forms.Label()
        Me.TrickleOnlyList = New System.Windows.Forms.ComboBox()
        Me.TabErrors = New System.Windows.Forms.TabPage()
        Me.ResetBut = New System.Windows.Forms.Button()
        Me.BPPWM1 = New System.Windows.Forms.NumericUpDown()
        Me.BP12But = New System.Windows.Forms.Button()
        Me.BP34But = New System.Windows.Forms.Button()
        Me.BPPWM3 = New System.Windows.Forms.NumericUpDown()
        Me.BPPWM4 = New System.Windows.Forms.NumericUpDown()
        Me.PWMBut = New System.Windows.Forms.Button()
        Me.FlagsBut = New System.Windows.Forms.Button()
        Me.PresetT40NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT39NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT39Chem = New System.Windows.Forms.Label()
        Me.PresetT40Chem = New System.Windows.Forms.Label()
        Me.PresetNumT40 = New System.Windows.Forms.Label()
        Me.PresetNumT39 = New System.Windows.Forms.Label()
        Me.PresetT40Break = New System.Windows.Forms.Label()
        Me.PresetT39Break = New System.Windows.Forms.Label()
        Me.PresetT38NameL2 = New System.Windows.Forms.Label()
        Me.PresetT38ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT38NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT38Chem = New System.Windows.Forms.Label()
        Me.PresetNumT38 = New System.Windows.Forms.Label()
        Me.PresetT38Break = New System.Windows.Forms.Label()
        Me.PresetT37NameL2 = New System.Windows.Forms.Label()
        Me.PresetT37ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT37NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT37Chem = New System.Windows.Forms.Label()
        Me.PresetNumT37 = New System.Windows.Forms.Label()
        Me.PresetT37Break = New System.Windows.Forms.Label()
        Me.PresetT36NameL2 = New System.Windows.Forms.Label()
        Me.PresetT36ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT36NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT36Chem = New System.Windows.Forms.Label()
        Me.PresetNumT36 = New System.Windows.Forms.Label()
        Me.PresetT36Break = New System.Windows.Forms.Label()
        Me.PresetT35NameL2 = New System.Windows.Forms.Label()
        Me.PresetT34NameL2 = New System.Windows.Forms.Label()
        Me.PresetT35ShowList = New System.Windows.Forms.ComboBox()
        Me.PresetT34ShowList = New System.Windows.Forms.ComboBox()
        Me.CellsBut = New System.Windows.Forms.Button()
        Me.CheckBPEnable = New System.Windows.Forms.CheckBox()
        Me.CheckChgEnable = New System.Windows.Forms.CheckBox()
        Me.CheckDschEnable = New System.Windows.Forms.CheckBox()
        Me.ColdWeatherTempLabel = New System.Windows.Forms.Label()
        Me.ColdWeatherTempList = New System.Windows.Forms.ComboBox()
        Me.UseFuelLabel = New System.Windows.Forms.Label()
        Me.UseFuelList = New System.Windows.Forms.ComboBox()
        Me.GreetingL2 = New System.Windows.Forms.TextBox()
        Me.GreetingL1 = New System.Windows.Forms.TextBox()
        Me.GreetingVersion = New System.Windows.Forms.Label()
        Me.SaveChanges = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OptionsChecksumOUT = New System.Windows.Forms.Label()
        Me.HighTempOUT = New System.Windows.Forms.Label()
        Me.Show4Decimals = New System.Windows.Forms.MenuItem()
        Me.SafetyChgMaxLabel = New System.Windows.Forms.Label()
        Me.SafetyChgMaxList = New System.Windows.Forms.ComboBox()
        Me.LowVoltTimeLabel = New System.Windows.Forms.Label()
        Me.LowVoltTimeList = New System.Windows.Forms.ComboBox()
        Me.RequireChgVoltsLabel = New System.Windows.Forms.Label()
        Me.RequireChgVoltsList = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NDFallBackOUT = New System.Windows.Forms.Label()
        Me.FastAvgChgLabel = New System.Windows.Forms.Label()
        Me.FastAvgChgList = New System.Windows.Forms.ComboBox()
        Me.FastAvgDschLabel = New System.Windows.Forms.Label()
        Me.FastAvgDschList = New System.Windows.Forms.ComboBox()
        Me.MaxAutoChgRateLabel = New System.Windows.Forms.Label()
        Me.MaxAutoChgRateList = New System.Windows.Forms.ComboBox()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.VersionList = New System.Windows.Forms.ComboBox()
        Me.PresetOUT = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Screen1HideList = New System.Windows.Forms.ComboBox()
        Me.Screen0HideList = New System.Windows.Forms.ComboBox()
        Me.Screen7HideList = New System.Windows.Forms.ComboBox()
        Me.Screen6HideList = New System.Windows.Forms.ComboBox()
        Me.Screen5HideList = New System.Windows.Forms.ComboBox()
        Me.Screen4HideList = New System.Windows.Forms.ComboBox()
        Me.Screen3HideList = New System.Windows.Forms.ComboBox()
        Me.Screen2HideList = New System.Windows.Forms.ComboBox()
        Me.Screen0Example = New System.Windows.Forms.TextBox()
        Me.Screen1Example = New System.Windows.Forms.TextBox()
        Me.PresetT35NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT34NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT34Chem = New System.Windows.Forms.Label()
        Me.PresetT35Chem = New System.Windows.Forms.Label()
        Me.PresetNumT35 = New System.Windows.Forms.Label()
        Me.PresetNumT34 = New System.Windows.Forms.Label()
        Me.PresetT35Break = New System.Windows.Forms.Label()
        Me.PresetT34Break = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ShowLogBut = New System.Windows.Forms.Button()
        Me.LogBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DoneBeeps = New System.Windows.Forms.ComboBox()
        Me.ErrorAmpsChangeLabel = New System.Windows.Forms.Label()
        Me.ErrorAmpsChangeList = New System.Windows.Forms.ComboBox()
        Me.ReduceFallbackLabel = New System.Windows.Forms.Label()
        Me.ReduceFallbackList = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.FuelOffsetOUT = New System.Windows.Forms.Label()
        Me.FactoryRestore = New System.Windows.Forms.Button()
        Me.LoadOptionsBUT = New System.Windows.Forms.Button()
        Me.SaveOptionsBUT = New System.Windows.Forms.Button()
        Me.ProductionReady = New System.Windows.Forms.Label()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.AdvancedProperties = New System.Windows.Forms.CheckBox()
        Me.CalTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CalOscillator = New System.Windows.Forms.CheckBox()
        Me.BypassMHeader = New System.Windows.Forms.Label()
        Me.VoltsMHeader = New System.Windows.Forms.Label()
        Me.UpdateLibrary = New System.Windows.Forms.Button()
        Me.CheckAmpsLowRange = New System.Windows.Forms.CheckBox()
        Me.RawAmpsADCOUT = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LoadedPresetPanel = New System.Windows.Forms.Panel()
        Me.EditPresetBut = New System.Windows.Forms.Button()
        Me.CurrentPresetOUTL1 = New System.Windows.Forms.ComboBox()
        Me.StartStopBut = New System.Windows.Forms.Button()
        Me.CurrentPresetOUTL2 = New System.Windows.Forms.TextBox()
        Me.DschPWMOUT = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.VDropOUT = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Batt8MLabel = New System.Windows.Forms.Label()
        Me.Batt7MLabel = New System.Windows.Forms.Label()
        Me.Battery6MOUT = New System.Windows.Forms.Label()
        Me.Batt6MLabel = New System.Windows.Forms.Label()
        Me.Battery5MOUT = New System.Windows.Forms.Label()
        Me.Batt5MLabel = New System.Windows.Forms.Label()
        Me.Battery8MOUT = New System.Windows.Forms.Label()
        Me.Battery7MOUT = New System.Windows.Forms.Label()
        Me.BP78But = New System.Windows.Forms.Button()
        Me.BPPWM7 = New System.Windows.Forms.NumericUpDown()
        Me.PresetNum3 = New System.Windows.Forms.Label()
        Me.Preset3NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum2 = New System.Windows.Forms.Label()
        Me.Preset2NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum5 = New System.Windows.Forms.Label()
        Me.Preset5NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum4 = New System.Windows.Forms.Label()
        Me.Preset4NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum10 = New System.Windows.Forms.Label()
        Me.Preset10NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum9 = New System.Windows.Forms.Label()
        Me.Preset9NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum8 = New System.Windows.Forms.Label()
        Me.Preset8NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum7 = New System.Windows.Forms.Label()
        Me.Preset7NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetNum6 = New System.Windows.Forms.Label()
        Me.Preset6NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT5NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT4NameL1 = New System.Windows.Forms.TextBox()
        Me.PresetT3NameL1 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CommLabel = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Status = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.FileMenu = New System.Windows.Forms.MenuItem()
        Me.HelpMenu = New System.Windows.Forms.MenuItem()
        Me.HelpAbout = New System.Windows.Forms.MenuItem()
        Me.FileOpen = New System.Windows.Forms.MenuItem()
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FileSaveAs = New System.Windows.Forms.MenuItem()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FilePrint = New System.Windows.Forms.MenuItem()
        Me.PrintOUT = New System.Windows.Forms.Label()
        Me.CommList = New System.Windows.Forms.ComboBox()
        Me.ViewMenu = New System.Windows.Forms.MenuItem()
        Me.ViewCalibration = New System.Windows.Forms.MenuItem()
        Me.ViewGraphs = New System.Windows.Forms.MenuItem()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.UpdateBut = New System.Windows.Forms.Button()
        Me.CancelBut = New System.Windows.Forms.Button()
        Me.PresetStatus = New System.Windows.Forms.Label()
        Me.USBDriverLink = New System.Windows.Forms.LinkLabel()
        Me.HelpUpdate = New System.Windows.Forms.MenuItem()
        Me.TabOptions = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Volume = New System.Windows.Forms.ComboBox()
        Me.ClickON = New System.Windows.Forms.CheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.AScrollSec = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabTechnical = New System.Windows.Forms.TabPage()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.AmpsADCOUT = New System.Windows.Forms.Label()
        Me.PWMOUT = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.VRAmpsOUT = New System.Windows.Forms.Label()
        Me.ModeOUT = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LVinOUT = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Debug16OUT = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabFirmware.SuspendLayout()
        Me.TabSupply.SuspendLayout()
        Me.TabPresets.SuspendLayout()
        Me.TabIR.SuspendLayout()
        Me.TabCell.SuspendLayout()
        Me.ChargerTabs.SuspendLayout()
        Me.PresetsPanel.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.CellsSPanel.SuspendLayout()
        Me.SupplySPanel.SuspendLayout()
        Me.SupplyMPanel.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.IRMPanel.SuspendLayout()
        Me.IRSPanel.SuspendLayout()
        Me.CellsMPanel.SuspendLayout()
        Me.TabWeb.SuspendLayout()
        Me.TabData.SuspendLayout()
        Me.TabErrorLog.SuspendLayout()
        Me.TabPCErrorLog.SuspendLayout()
        Me.TabInfo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PresetTabs.SuspendLayout()
        Me.CellDetection.SuspendLayout()
        Me.Termination.SuspendLayout()
        Me.Charge.SuspendLayout()
        Me.Discharge.SuspendLayout()
        Me.Balance.SuspendLayout()
        Me.General.SuspendLayout()
        Me.Screens.SuspendLayout()
        Me.Fuel.SuspendLayout()
        Me.Safety.SuspendLayout()
        Me.Properties.SuspendLayout()
        Me.TabErrors.SuspendLayout()
        Me.LoadedPresetPanel.SuspendLayout()
        Me.TabOptions.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabTechnical.SuspendLayout()
        CType(Me.ManualPWM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SetCh1Cells, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetChg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebPresetsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManualDSCHPWM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorLogBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridPCErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCErrorLogBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GraphBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPPWM7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.ToolsMenu, Me.HelpMenu})
        '
        'FileMenu
        '
        Me.FileMenu.Index = 0
        Me.FileMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileOpen, Me.FileClose, Me.FileSave, Me.FileSaveAs, Me.MenuItem2, Me.FileExport, Me.MenuItem9, Me.FileOpenPreset, Me.FileOpenGraphPreset, Me.FileSavePreset, Me.FileUploadSeparator, Me.FileRestorePresets, Me.FileBackupPresets, Me.FileBackupLibrary, Me.MenuItem10, Me.MenuItem7, Me.LibraryFileOpenPreset, Me.MenuItem5, Me.LibraryFileRestorePresets, Me.LibraryFileRestoreTasks, Me.MenuItem4, Me.LibraryEmail, Me.FileImportFuelTable, Me.ImportFuelfromPreset, Me.MenuItem17, Me.FilePrint, Me.MenuItem16, Me.FileExit})
        '
        'FileOpen
        '
        Me.FileOpen.Index = 0
        Me.FileOpen.Text = "&Open Graph..."
        '
        'FileClose
        '
        Me.FileClose.Index = 1
        Me.FileClose.Text = "&Close Graph"
        '
        'FileSave
        '
        Me.FileSave.Index = 2
        Me.FileSave.Text = "&Save Graph"
        '
        'FileSaveAs
        '
        Me.FileSaveAs.Index = 3
        Me.FileSaveAs.Text = "Save Graph &As..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'FileExport
        '
        Me.FileExport.Index = 5
        Me.FileExport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ExportCBA, Me.ExportText})
        '
        'ExportCBA
        '
        Me.ExportCBA.Index = 0
        Me.ExportCBA.Text = "CBA File..."
        '
        'ExportText
        '
        Me.ExportText.Index = 1
        Me.ExportText.Text = "Text File..."
        Me.FileExport.Text = "&Export Graph"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Text = "-"
        '
        'FileOpenPreset
        '
        Me.FileOpenPreset.Index = 7
        Me.FileOpenPreset.Text = "Open Preset..."
        '
        'FileOpenGraphPreset
        '
        Me.FileOpenGraphPreset.Index = 8
        Me.FileOpenGraphPreset.Text = "Open Preset from Graph..."
        '
        'FileSavePreset
        '
        Me.FileSavePreset.Index = 9
        Me.FileSavePreset.Text = "Save Preset..."
        '
        'FileUploadSeparator
        '
        Me.FileUploadSeparator.Index = 10
        Me.FileUploadSeparator.Text = "-"
        '
        'FileRestorePresets
        '
        Me.FileRestorePresets.Index = 11
        Me.FileRestorePresets.Text = "Restore Presets..."
        '
        'FileBackupPresets
        '
        Me.FileBackupPresets.Index = 12
        Me.FileBackupPresets.Text = "Backup Presets..."
        '
        'FileBackupLibrary
        '
        Me.FileBackupLibrary.Index = 13
        Me.FileBackupLibrary.Text = "Backup Library..."
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 14
        Me.MenuItem10.Text = "-"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 15
        Me.MenuItem7.Text = "-"
        '
        'LibraryFileOpenPreset
        '
        Me.LibraryFileOpenPreset.Index = 16
        Me.LibraryFileOpenPreset.Text = "Open Library Preset..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 17
        Me.MenuItem5.Text = "-"
        '
        'LibraryFileRestorePresets
        '
        Me.LibraryFileRestorePresets.Index = 18
        Me.LibraryFileRestorePresets.Text = "Restore Library Presets..."
        '
        'LibraryFileRestoreTasks
        '
        Me.LibraryFileRestoreTasks.Index = 19
        Me.LibraryFileRestoreTasks.Text = "Restore Library Tasks..."
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 20
        Me.MenuItem4.Text = "-"
        '
        'LibraryEmail
        '
        Me.LibraryEmail.Index = 21
        Me.LibraryEmail.Text = "Email Library..."
        '
        'FileImportFuelTable
        '
        Me.FileImportFuelTable.Index = 22
        Me.FileImportFuelTable.Text = "Import Fuel Table..."
        '
        'ImportFuelfromPreset
        '
        Me.ImportFuelfromPreset.Index = 23
        Me.ImportFuelfromPreset.Text = "Import Fuel from Preset..."
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 24
        Me.MenuItem17.Text = "-"
        '
        'FilePrint
        '
        Me.FilePrint.Index = 25
        Me.FilePrint.Text = "&Print..."
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 26
        Me.MenuItem16.Text = "-"
        '
        'FileExit
        '
        Me.FileExit.Index = 27
        Me.FileExit.Text = "E&xit"
        Me.FileMenu.Text = "&File"
        '
        'EditMenu
        '
        Me.EditMenu.Index = 1
        Me.EditMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.EditCopy, Me.EditCut, Me.MenuItem11, Me.EditPaste})
        '
        'EditCopy
        '
        Me.EditCopy.Index = 0
        Me.EditCopy.Text = "&Copy Preset"
        '
        'EditCut
        '
        Me.EditCut.Index = 1
        Me.EditCut.Text = "Cu&t Preset"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "-"
        '
        'EditPaste
        '
        Me.EditPaste.Index = 3
        Me.EditPaste.Text = "&Paste Preset"
        Me.EditMenu.Text = "&Edit"
        '
        'ViewMenu
        '
        Me.ViewMenu.Index = 2
        Me.ViewMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewCalibration, Me.ViewGraphs, Me.ViewOptions, Me.CellDisplayOptions, Me.GraphingUpdate, Me.DisableGraphing, Me.DisableCompression, Me.ActivateOEM})
        '
        'ViewCalibration
        '
        Me.ViewCalibration.Index = 0
        Me.ViewCalibration.Text = "Calibration"
        '
        'ViewGraphs
        '
        Me.ViewGraphs.Index = 1
        Me.ViewGraphs.Text = "&Graphs"
        '
        'ViewOptions
        '
        Me.ViewOptions.Index = 2
        Me.ViewOptions.Text = "Options"
        '
        'CellDisplayOptions
        '
        Me.CellDisplayOptions.Index = 3
        Me.CellDisplayOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ShowBalanceCurrent, Me.ShowChargeCurrent, Me.ShowBypassPercent, Me.Show4Decimals})
        '
        'ShowBalanceCurrent
        '
        Me.ShowBalanceCurrent.Index = 0
        Me.ShowBalanceCurrent.Text = "Show Balance Current"
        '
        'ShowChargeCurrent
        '
        Me.ShowChargeCurrent.Index = 1
        Me.ShowChargeCurrent.Text = "Show Charge Current"
        '
        'ShowBypassPercent
        '
        Me.ShowBypassPercent.Index = 2
        Me.ShowBypassPercent.Text = "Show Bypass Percent"
        '
        'Show4Decimals
        '
        Me.Show4Decimals.Index = 3
        Me.Show4Decimals.Text = "Show 4 Decimals"
        Me.CellDisplayOptions.Text = "Cell Display Options"
        '
        'GraphingUpdate
        '
        Me.GraphingUpdate.Index = 4
        Me.GraphingUpdate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Update1Sec, Me.Update10Sec, Me.Update60Sec, Me.Update120Sec})
        '
        'Update1Sec
        '
        Me.Update1Sec.Index = 0
        Me.Update1Sec.Text = "1 Sec"
        '
        'Update10Sec
        '
        Me.Update10Sec.Index = 1
        Me.Update10Sec.Text = "10 Sec"
        '
        'Update60Sec
        '
        Me.Update60Sec.Index = 2
        Me.Update60Sec.Text = "60 Sec"
        '
        'Update120Sec
        '
        Me.Update120Sec.Index = 3
        Me.Update120Sec.Text = "120 Sec"
        Me.GraphingUpdate.Text = "Graphing Update Rate"
        '
        'DisableGraphing
        '
        Me.DisableGraphing.Index = 5
        Me.DisableGraphing.Text = "Disable Graphing"
        '
        'DisableCompression
        '
        Me.DisableCompression.Index = 6
        Me.DisableCompression.Text = "Disable Compression"
        '
        'ActivateOEM
        '
        Me.ActivateOEM.Index = 7
        Me.ActivateOEM.Text = "Activate OEM..."
        Me.ViewMenu.Text = "&View"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.Index = 3
        Me.ToolsMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ToolsGenerateFuel})
        '
        'ToolsGenerateFuel
        '
        Me.ToolsGenerateFuel.Index = 0
        Me.ToolsGenerateFuel.Text = "Generate Fuel Table"
        Me.ToolsMenu.Text = "&Tools"
        '
        'HelpMenu
        '
        Me.HelpMenu.Index = 4
        Me.HelpMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.HelpView, Me.HelpManual, Me.HelpPowerCalc, Me.MenuItem8, Me.HelpUpdate, Me.HelpSubmit, Me.MenuItem6, Me.HelpAbout})
        '
        'HelpView
        '
        Me.HelpView.Index = 0
        Me.HelpView.Text = "View Help"
        '
        'HelpManual
        '
        Me.HelpManual.Index = 1
        Me.HelpManual.Text = "User Manual"
        '
        'HelpPowerCalc
        '
        Me.HelpPowerCalc.Index = 2
        Me.HelpPowerCalc.Text = "Power Calculator"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'HelpUpdate
        '
        Me.HelpUpdate.Index = 4
        Me.HelpUpdate.Text = "Check for &Update"
        '
        'HelpSubmit
        '
        Me.HelpSubmit.Index = 5
        Me.HelpSubmit.Text = "Submit Error..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "-"
        '
        'HelpAbout
        '
        Me.HelpAbout.Index = 7
        Me.HelpAbout.Text = "&About"
        Me.HelpMenu.Text = "&Help"
        '
        'CellsOUT
        '
        Me.CellsOUT.Location = New System.Drawing.Point(5, 5)
        Me.CellsOUT.Name = "CellsOUT"
        Me.CellsOUT.Size = New System.Drawing.Size(236, 20)
        Me.CellsOUT.Text = "Cells"
        '
        'CheckFastAVG
        '
        Me.CheckFastAVG.Location = New System.Drawing.Point(5, 29)
        Me.CheckFastAVG.Name = "CheckFastAVG"
        Me.CheckFastAVG.Size = New System.Drawing.Size(236, 20)
        Me.CheckFastAVG.Text = "Fast AVG"
        Me.CheckFastAVG.UseVisualStyleBackColor = True
        '
        'TempLabel
        '
        Me.TempLabel.Location = New System.Drawing.Point(5, 55)
        Me.TempLabel.Name = "TempLabel"
        Me.TempLabel.Size = New System.Drawing.Size(118, 20)
        Me.TempLabel.Text = "Temp"
        '
        'ManualPWM
        '
        Me.ManualPWM.Location = New System.Drawing.Point(5, 77)
        Me.ManualPWM.Name = "ManualPWM"
        Me.ManualPWM.Size = New System.Drawing.Size(80, 20)
        Me.ManualPWM.Maximum = New Decimal(New Integer() {1023, 0, 0, 0})
        '
        'TempOUT
        '
        Me.TempOUT.Location = New System.Drawing.Point(127, 53)
        Me.TempOUT.Name = "TempOUT"
        Me.TempOUT.Size = New System.Drawing.Size(118, 20)
        Me.TempOUT.Text = "Temp"
        '
        'BPPWM2
        '
        Me.BPPWM2.Location = New System.Drawing.Point(5, 101)
        Me.BPPWM2.Name = "BPPWM2"
        Me.BPPWM2.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'StartFuelOUT
        '
        Me.StartFuelOUT.Location = New System.Drawing.Point(5, 125)
        Me.StartFuelOUT.Name = "StartFuelOUT"
        Me.StartFuelOUT.Size = New System.Drawing.Size(236, 20)
        Me.StartFuelOUT.Text = "Start Fuel"
        '
        'SetCh1Cells
        '
        Me.SetCh1Cells.Location = New System.Drawing.Point(5, 149)
        Me.SetCh1Cells.Name = "SetCh1Cells"
        Me.SetCh1Cells.Size = New System.Drawing.Size(80, 20)
        Me.SetCh1Cells.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.SetCh1Cells.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SlaveModeBut
        '
        Me.SlaveModeBut.Location = New System.Drawing.Point(5, 173)
        Me.SlaveModeBut.Name = "SlaveModeBut"
        Me.SlaveModeBut.Size = New System.Drawing.Size(118, 23)
        Me.SlaveModeBut.Text = "Slave Mode"
        Me.SlaveModeBut.UseVisualStyleBackColor = True
        '
        'MenuOUT
        '
        Me.MenuOUT.Location = New System.Drawing.Point(5, 197)
        Me.MenuOUT.Name = "MenuOUT"
        Me.MenuOUT.Size = New System.Drawing.Size(236, 20)
        Me.MenuOUT.Text = "Menu"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(5, 221)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(236, 20)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(236, 20)
        '
        'BattPosOUT
        '
        Me.BattPosOUT.Location = New System.Drawing.Point(5, 269)
        Me.BattPosOUT.Name = "BattPosOUT"
        Me.BattPosOUT.Size = New System.Drawing.Size(236, 20)
        Me.BattPosOUT.Text = "Batt Pos"
        '
        'CheckShuntFET
        '
        Me.CheckShuntFET.Location = New System.Drawing.Point(5, 293)
        Me.CheckShuntFET.Name = "CheckShuntFET"
        Me.CheckShuntFET.Size = New System.Drawing.Size(236, 20)
        Me.CheckShuntFET.Text = "Shunt FET"
        Me.CheckShuntFET.UseVisualStyleBackColor = True
        '
        'TabFirmware
        '
        Me.TabFirmware.Controls.Add(Me.ShowLog)
        Me.TabFirmware.Controls.Add(Me.UpdateFirm)
        Me.TabFirmware.Controls.Add(Me.FirmwareOUT)
        Me.TabFirmware.Controls.Add(Me.FirmwareList)
        Me.TabFirmware.Controls.Add(Me.FirmwareBox)
        Me.TabFirmware.Controls.Add(Me.HelpFirmware)
        Me.TabFirmware.Controls.Add(Me.ProductionReady2)
        Me.TabFirmware.Controls.Add(Me.Firmware19KBS)
        Me.TabFirmware.Controls.Add(Me.ProductionReady)
        Me.TabFirmware.Name = "TabFirmware"
        Me.TabFirmware.AutoScroll = True
        Me.TabFirmware.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFirmware.TabIndex = 0
        Me.TabFirmware.Text = "Firmware"
        Me.TabFirmware.UseVisualStyleBackColor = True
        '
        'ShowLog
        '
        Me.ShowLog.Location = New System.Drawing.Point(320, 34)
        Me.ShowLog.Name = "ShowLog"
        Me.ShowLog.Size = New System.Drawing.Size(130, 23)
        Me.ShowLog.Text = "Show Log"
        Me.ShowLog.UseVisualStyleBackColor = True
        '
        'UpdateFirm
        '
        Me.UpdateFirm.Location = New System.Drawing.Point(320, 5)
        Me.UpdateFirm.Name = "UpdateFirm"
        Me.UpdateFirm.Size = New System.Drawing.Size(130, 23)
        Me.UpdateFirm.Text = "Update Firmware"
        Me.UpdateFirm.UseVisualStyleBackColor = True
        '
        'FirmwareOUT
        '
        Me.FirmwareOUT.Location = New System.Drawing.Point(460, 8)
        Me.FirmwareOUT.Name = "FirmwareOUT"
        Me.FirmwareOUT.Size = New System.Drawing.Size(200, 20)
        Me.FirmwareOUT.Text = "Firmware"
        '
        'FirmwareList
        '
        Me.FirmwareList.Location = New System.Drawing.Point(5, 5)
        Me.FirmwareList.Name = "FirmwareList"
        Me.FirmwareList.Size = New System.Drawing.Size(300, 95)
        Me.FirmwareList.Items.AddRange(New Object() {"Click to view instructions", "Click to view firmware history", "Click to install firmware v4.08", "Click to install firmware v4.10", "Click to install firmware v4.12", "Click to install firmware v4.13"})
        '
        'FirmwareBox
        '
        Me.FirmwareBox.Location = New System.Drawing.Point(5, 105)
        Me.FirmwareBox.Name = "FirmwareBox"
        Me.FirmwareBox.Size = New System.Drawing.Size(766, 425)
        Me.FirmwareBox.Multiline = True
        Me.FirmwareBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TabSupply
        '
        Me.TabSupply.Controls.Add(Me.SupplySPanel)
        Me.TabSupply.Controls.Add(Me.SupplyMPanel)
        Me.TabSupply.Controls.Add(Me.Panel7)
        Me.TabSupply.Controls.Add(Me.SupplySlaveNumBox)
        Me.TabSupply.Controls.Add(Me.SupplyExpOUT)
        Me.TabSupply.Controls.Add(Me.HelpSupply)
        Me.TabSupply.Name = "TabSupply"
        Me.TabSupply.AutoScroll = True
        Me.TabSupply.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSupply.TabIndex = 3
        Me.TabSupply.Text = "Supply"
        Me.TabSupply.UseVisualStyleBackColor = True
        '
        'WattsMOUT
        '
        Me.WattsMOUT.Location = New System.Drawing.Point(5, 5)
        Me.WattsMOUT.Name = "WattsMOUT"
        Me.WattsMOUT.Size = New System.Drawing.Size(236, 20)
        Me.WattsMOUT.Text = "Watts M"
        '
        'SupplyWattsMLabel
        '
        Me.SupplyWattsMLabel.Location = New System.Drawing.Point(5, 27)
        Me.SupplyWattsMLabel.Name = "SupplyWattsMLabel"
        Me.SupplyWattsMLabel.Size = New System.Drawing.Size(236, 20)
        Me.SupplyWattsMLabel.Text = "Supply Watts M"
        '
        'SupplyCLimitList
        '
        Me.SupplyCLimitList.Location = New System.Drawing.Point(5, 5)
        Me.SupplyCLimitList.Name = "SupplyCLimitList"
        Me.SupplyCLimitList.Size = New System.Drawing.Size(118, 21)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(5, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(236, 20)
        '
        'SupplyMOUT
        '
        Me.SupplyMOUT.Location = New System.Drawing.Point(5, 49)
        Me.SupplyMOUT.Name = "SupplyMOUT"
        Me.SupplyMOUT.Size = New System.Drawing.Size(236, 20)
        Me.SupplyMOUT.Text = "Supply M"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 317)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(236, 20)
        '
        'TabPresets
        '
        Me.TabPresets.Controls.Add(Me.PresetsPanel)
        Me.TabPresets.Controls.Add(Me.HelpPresets)
        Me.TabPresets.Controls.Add(Me.PresetTabs)
        Me.TabPresets.Controls.Add(Me.VerifyChecksums)
        Me.TabPresets.Controls.Add(Me.FLOPS)
        Me.TabPresets.Controls.Add(Me.PresetOUT)
        Me.TabPresets.Controls.Add(Me.UpdateLibrary)
        Me.TabPresets.Controls.Add(Me.LoadedPresetPanel)
        Me.TabPresets.Name = "TabPresets"
        Me.TabPresets.AutoScroll = True
        Me.TabPresets.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPresets.TabIndex = 6
        Me.TabPresets.Text = "Presets"
        Me.TabPresets.UseVisualStyleBackColor = True
        '
        'TabIR
        '
        Me.TabIR.Controls.Add(Me.mOhmBox)
        Me.TabIR.Controls.Add(Me.IRMPanel)
        Me.TabIR.Controls.Add(Me.IRSPanel)
        Me.TabIR.Controls.Add(Me.IRSlaveNumBox)
        Me.TabIR.Controls.Add(Me.IRExpOUT)
        Me.TabIR.Controls.Add(Me.HelpIR)
        Me.TabIR.Name = "TabIR"
        Me.TabIR.AutoScroll = True
        Me.TabIR.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIR.TabIndex = 2
        Me.TabIR.Text = "IR"
        Me.TabIR.UseVisualStyleBackColor = True
        '
        'mOhmBox
        '
        Me.mOhmBox.Location = New System.Drawing.Point(450, 452)
        Me.mOhmBox.Name = "mOhmBox"
        Me.mOhmBox.Size = New System.Drawing.Size(118, 20)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(5, 341)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(118, 20)
        '
        'mOhm8MOUT
        '
        Me.mOhm8MOUT.Location = New System.Drawing.Point(5, 5)
        Me.mOhm8MOUT.Name = "mOhm8MOUT"
        Me.mOhm8MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm8MOUT.Text = "m Ohm8 M"
        '
        'mOhm8MLabel
        '
        Me.mOhm8MLabel.Location = New System.Drawing.Point(5, 27)
        Me.mOhm8MLabel.Name = "mOhm8MLabel"
        Me.mOhm8MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm8MLabel.Text = "m Ohm8 M"
        '
        'mOhm7MOUT
        '
        Me.mOhm7MOUT.Location = New System.Drawing.Point(5, 49)
        Me.mOhm7MOUT.Name = "mOhm7MOUT"
        Me.mOhm7MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm7MOUT.Text = "m Ohm7 M"
        '
        'mOhm7MLabel
        '
        Me.mOhm7MLabel.Location = New System.Drawing.Point(5, 71)
        Me.mOhm7MLabel.Name = "mOhm7MLabel"
        Me.mOhm7MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm7MLabel.Text = "m Ohm7 M"
        '
        'mOhm6MOUT
        '
        Me.mOhm6MOUT.Location = New System.Drawing.Point(5, 93)
        Me.mOhm6MOUT.Name = "mOhm6MOUT"
        Me.mOhm6MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm6MOUT.Text = "m Ohm6 M"
        '
        'mOhm6MLabel
        '
        Me.mOhm6MLabel.Location = New System.Drawing.Point(5, 115)
        Me.mOhm6MLabel.Name = "mOhm6MLabel"
        Me.mOhm6MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm6MLabel.Text = "m Ohm6 M"
        '
        'mOhm5MOUT
        '
        Me.mOhm5MOUT.Location = New System.Drawing.Point(5, 137)
        Me.mOhm5MOUT.Name = "mOhm5MOUT"
        Me.mOhm5MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm5MOUT.Text = "m Ohm5 M"
        '
        'mOhm5MLabel
        '
        Me.mOhm5MLabel.Location = New System.Drawing.Point(5, 159)
        Me.mOhm5MLabel.Name = "mOhm5MLabel"
        Me.mOhm5MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm5MLabel.Text = "m Ohm5 M"
        '
        'mOhm4MOUT
        '
        Me.mOhm4MOUT.Location = New System.Drawing.Point(5, 181)
        Me.mOhm4MOUT.Name = "mOhm4MOUT"
        Me.mOhm4MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm4MOUT.Text = "m Ohm4 M"
        '
        'mOhm4MLabel
        '
        Me.mOhm4MLabel.Location = New System.Drawing.Point(5, 203)
        Me.mOhm4MLabel.Name = "mOhm4MLabel"
        Me.mOhm4MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm4MLabel.Text = "m Ohm4 M"
        '
        'mOhm3MOUT
        '
        Me.mOhm3MOUT.Location = New System.Drawing.Point(5, 225)
        Me.mOhm3MOUT.Name = "mOhm3MOUT"
        Me.mOhm3MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm3MOUT.Text = "m Ohm3 M"
        '
        'mOhm3MLabel
        '
        Me.mOhm3MLabel.Location = New System.Drawing.Point(5, 247)
        Me.mOhm3MLabel.Name = "mOhm3MLabel"
        Me.mOhm3MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm3MLabel.Text = "m Ohm3 M"
        '
        'mOhm2MOUT
        '
        Me.mOhm2MOUT.Location = New System.Drawing.Point(5, 269)
        Me.mOhm2MOUT.Name = "mOhm2MOUT"
        Me.mOhm2MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm2MOUT.Text = "m Ohm2 M"
        '
        'mOhm2MLabel
        '
        Me.mOhm2MLabel.Location = New System.Drawing.Point(5, 291)
        Me.mOhm2MLabel.Name = "mOhm2MLabel"
        Me.mOhm2MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm2MLabel.Text = "m Ohm2 M"
        '
        'mOhm1MOUT
        '
        Me.mOhm1MOUT.Location = New System.Drawing.Point(5, 313)
        Me.mOhm1MOUT.Name = "mOhm1MOUT"
        Me.mOhm1MOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm1MOUT.Text = "m Ohm1 M"
        '
        'mOhm1MLabel
        '
        Me.mOhm1MLabel.Location = New System.Drawing.Point(5, 335)
        Me.mOhm1MLabel.Name = "mOhm1MLabel"
        Me.mOhm1MLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm1MLabel.Text = "m Ohm1 M"
        '
        'TabCell
        '
        Me.TabCell.Controls.Add(Me.ShowCells)
        Me.TabCell.Controls.Add(Me.CellsSPanel)
        Me.TabCell.Controls.Add(Me.CellsSlaveNumBox)
        Me.TabCell.Controls.Add(Me.CellsMPanel)
        Me.TabCell.Controls.Add(Me.CellsExpOUT)
        Me.TabCell.Controls.Add(Me.HelpCells)
        Me.TabCell.Name = "TabCell"
        Me.TabCell.AutoScroll = True
        Me.TabCell.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCell.TabIndex = 1
        Me.TabCell.Text = "Cells"
        Me.TabCell.UseVisualStyleBackColor = True
        '
        'ReducedAmps
        '
        Me.ReducedAmps.Location = New System.Drawing.Point(5, 365)
        Me.ReducedAmps.Name = "ReducedAmps"
        Me.ReducedAmps.Size = New System.Drawing.Size(236, 20)
        Me.ReducedAmps.Text = "Reduced Amps"
        '
        'CurrentMOUT
        '
        Me.CurrentMOUT.Location = New System.Drawing.Point(5, 5)
        Me.CurrentMOUT.Name = "CurrentMOUT"
        Me.CurrentMOUT.Size = New System.Drawing.Size(236, 20)
        Me.CurrentMOUT.Text = "Current M"
        '
        'TimerOUT
        '
        Me.TimerOUT.Location = New System.Drawing.Point(5, 389)
        Me.TimerOUT.Name = "TimerOUT"
        Me.TimerOUT.Size = New System.Drawing.Size(236, 20)
        Me.TimerOUT.Text = "Timer"
        '
        'PackSumMOUT
        '
        Me.PackSumMOUT.Location = New System.Drawing.Point(5, 27)
        Me.PackSumMOUT.Name = "PackSumMOUT"
        Me.PackSumMOUT.Size = New System.Drawing.Size(236, 20)
        Me.PackSumMOUT.Text = "Pack Sum M"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(5, 413)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(236, 20)
        '
        'SetAmpsMOUT
        '
        Me.SetAmpsMOUT.Location = New System.Drawing.Point(5, 49)
        Me.SetAmpsMOUT.Name = "SetAmpsMOUT"
        Me.SetAmpsMOUT.Size = New System.Drawing.Size(236, 20)
        Me.SetAmpsMOUT.Text = "Set Amps M"
        '
        'ColdWeatherOUT
        '
        Me.ColdWeatherOUT.Location = New System.Drawing.Point(5, 437)
        Me.ColdWeatherOUT.Name = "ColdWeatherOUT"
        Me.ColdWeatherOUT.Size = New System.Drawing.Size(236, 20)
        Me.ColdWeatherOUT.Text = "Cold Weather"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(5, 461)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(236, 20)
        '
        'Fuel1MOUT
        '
        Me.Fuel1MOUT.Location = New System.Drawing.Point(5, 71)
        Me.Fuel1MOUT.Name = "Fuel1MOUT"
        Me.Fuel1MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Fuel1MOUT.Text = "Fuel1 M"
        '
        'Fuel1MLabel
        '
        Me.Fuel1MLabel.Location = New System.Drawing.Point(5, 93)
        Me.Fuel1MLabel.Name = "Fuel1MLabel"
        Me.Fuel1MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Fuel1MLabel.Text = "Fuel1 M"
        '
        'Battery4MOUT
        '
        Me.Battery4MOUT.Location = New System.Drawing.Point(5, 115)
        Me.Battery4MOUT.Name = "Battery4MOUT"
        Me.Battery4MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery4MOUT.Text = "Battery4 M"
        '
        'Batt4MLabel
        '
        Me.Batt4MLabel.Location = New System.Drawing.Point(5, 137)
        Me.Batt4MLabel.Name = "Batt4MLabel"
        Me.Batt4MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt4MLabel.Text = "Batt4 M"
        '
        'Battery3MOUT
        '
        Me.Battery3MOUT.Location = New System.Drawing.Point(5, 159)
        Me.Battery3MOUT.Name = "Battery3MOUT"
        Me.Battery3MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery3MOUT.Text = "Battery3 M"
        '
        'Batt3MLabel
        '
        Me.Batt3MLabel.Location = New System.Drawing.Point(5, 181)
        Me.Batt3MLabel.Name = "Batt3MLabel"
        Me.Batt3MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt3MLabel.Text = "Batt3 M"
        '
        'Battery2MOUT
        '
        Me.Battery2MOUT.Location = New System.Drawing.Point(5, 203)
        Me.Battery2MOUT.Name = "Battery2MOUT"
        Me.Battery2MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery2MOUT.Text = "Battery2 M"
        '
        'Batt2MLabel
        '
        Me.Batt2MLabel.Location = New System.Drawing.Point(5, 225)
        Me.Batt2MLabel.Name = "Batt2MLabel"
        Me.Batt2MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt2MLabel.Text = "Batt2 M"
        '
        'CurrentMLabel
        '
        Me.CurrentMLabel.Location = New System.Drawing.Point(5, 247)
        Me.CurrentMLabel.Name = "CurrentMLabel"
        Me.CurrentMLabel.Size = New System.Drawing.Size(236, 20)
        Me.CurrentMLabel.Text = "Current M"
        '
        'Battery1MOUT
        '
        Me.Battery1MOUT.Location = New System.Drawing.Point(5, 269)
        Me.Battery1MOUT.Name = "Battery1MOUT"
        Me.Battery1MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery1MOUT.Text = "Battery1 M"
        '
        'Batt1MLabel
        '
        Me.Batt1MLabel.Location = New System.Drawing.Point(5, 291)
        Me.Batt1MLabel.Name = "Batt1MLabel"
        Me.Batt1MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt1MLabel.Text = "Batt1 M"
        '
        'ChargerTabs
        '
        Me.ChargerTabs.Controls.Add(Me.TabFirmware)
        Me.ChargerTabs.Controls.Add(Me.TabCell)
        Me.ChargerTabs.Controls.Add(Me.TabIR)
        Me.ChargerTabs.Controls.Add(Me.TabSupply)
        Me.ChargerTabs.Controls.Add(Me.TabTechnical)
        Me.ChargerTabs.Controls.Add(Me.TabOptions)
        Me.ChargerTabs.Controls.Add(Me.TabPresets)
        Me.ChargerTabs.Controls.Add(Me.TabErrors)
        Me.ChargerTabs.Controls.Add(Me.TabWeb)
        Me.ChargerTabs.Controls.Add(Me.TabData)
        Me.ChargerTabs.Controls.Add(Me.TabInfo)
        Me.ChargerTabs.Controls.Add(Me.TabErrorLog)
        Me.ChargerTabs.Controls.Add(Me.TabPCErrorLog)
        Me.ChargerTabs.Location = New System.Drawing.Point(0, 24)
        Me.ChargerTabs.Name = "ChargerTabs"
        Me.ChargerTabs.Size = New System.Drawing.Size(784, 560)
        Me.ChargerTabs.SelectedIndex = 0
        '
        'PresetsPanel
        '
        Me.PresetsPanel.Controls.Add(Me.Preset1NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum1)
        Me.PresetsPanel.Controls.Add(Me.PresetT17Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT18Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT20Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT19Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT21NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT21ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT21NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT21Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT21)
        Me.PresetsPanel.Controls.Add(Me.PresetT21Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT33NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT33ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT33NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT33Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT33)
        Me.PresetsPanel.Controls.Add(Me.PresetT33Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT32NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT32ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT32NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT32Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT32)
        Me.PresetsPanel.Controls.Add(Me.PresetT32Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT31NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT31ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT31NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT31Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT31)
        Me.PresetsPanel.Controls.Add(Me.PresetT31Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT30NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT29NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT30ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT29ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT30NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT29NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT29Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT30Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT30)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT29)
        Me.PresetsPanel.Controls.Add(Me.PresetT30Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT29Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT28NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT28ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT28NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT28Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT28)
        Me.PresetsPanel.Controls.Add(Me.PresetT28Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT27NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT27ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT27NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT27Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT27)
        Me.PresetsPanel.Controls.Add(Me.PresetT27Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT26NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT26ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT26NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT26Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT26)
        Me.PresetsPanel.Controls.Add(Me.PresetT26Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT25NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT24NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT25ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT24ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT25NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT24NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT24Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT25Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT25)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT24)
        Me.PresetsPanel.Controls.Add(Me.PresetT25Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT24Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT23NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT23ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT23NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT23Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT23)
        Me.PresetsPanel.Controls.Add(Me.PresetT23Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT22NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT22ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT22NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT22Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT22)
        Me.PresetsPanel.Controls.Add(Me.PresetT22Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT50NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT49NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT50ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT49ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT50NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT49NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT49Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT50Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT50)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT49)
        Me.PresetsPanel.Controls.Add(Me.PresetT50Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT49Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT48NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT48ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT48NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT48Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT48)
        Me.PresetsPanel.Controls.Add(Me.PresetT48Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT47NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT47ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT47NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT47Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT47)
        Me.PresetsPanel.Controls.Add(Me.PresetT47Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT46NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT46ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT46NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT46Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT46)
        Me.PresetsPanel.Controls.Add(Me.PresetT46Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT45NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT44NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT45ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT44ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT45NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT44NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT44Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT45Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT45)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT44)
        Me.PresetsPanel.Controls.Add(Me.PresetT45Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT44Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT43NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT43ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT43NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT43Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT43)
        Me.PresetsPanel.Controls.Add(Me.PresetT43Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT42NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT42ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT42NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT42Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT42)
        Me.PresetsPanel.Controls.Add(Me.PresetT42Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT41NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT41ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT41NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT41Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT41)
        Me.PresetsPanel.Controls.Add(Me.PresetT41Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT40NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT39NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT40ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT39ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT2NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT1)
        Me.PresetsPanel.Controls.Add(Me.PresetT1NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum25)
        Me.PresetsPanel.Controls.Add(Me.Preset25NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum24)
        Me.PresetsPanel.Controls.Add(Me.Preset24NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum23)
        Me.PresetsPanel.Controls.Add(Me.Preset23NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum22)
        Me.PresetsPanel.Controls.Add(Me.Preset22NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum21)
        Me.PresetsPanel.Controls.Add(Me.Preset21NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum20)
        Me.PresetsPanel.Controls.Add(Me.Preset20NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum19)
        Me.PresetsPanel.Controls.Add(Me.Preset19NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum18)
        Me.PresetsPanel.Controls.Add(Me.Preset18NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum17)
        Me.PresetsPanel.Controls.Add(Me.Preset17NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum16)
        Me.PresetsPanel.Controls.Add(Me.Preset16NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum15)
        Me.PresetsPanel.Controls.Add(Me.Preset15NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum14)
        Me.PresetsPanel.Controls.Add(Me.Preset14NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum13)
        Me.PresetsPanel.Controls.Add(Me.Preset13NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum12)
        Me.PresetsPanel.Controls.Add(Me.Preset12NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum11)
        Me.PresetsPanel.Controls.Add(Me.Preset11NameL1)
        Me.PresetsPanel.Controls.Add(Me.Preset1ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT4ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT3ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT2ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT1ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset25ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset24ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset23ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset22ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset21ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset20ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset19ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset18ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset17ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset16ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset15ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset14ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset13ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset12ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset11ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset10ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset9ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset8ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset7ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset6ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset5ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset4ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset3ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset2ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset1Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT5ShowList)
        Me.PresetsPanel.Controls.Add(Me.Preset8Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset2Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset3Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset4Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset5Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset6Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset7Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT4Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset9Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset10Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset11Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset12Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset13Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset14Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset15Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset16Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset17Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset18Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset19Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset20Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset21Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset22Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset23Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset24Chem)
        Me.PresetsPanel.Controls.Add(Me.Preset25Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT1Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT2Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT3Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT5Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT5)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT4)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT3)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT2)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT20)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT19)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT18)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT17)
        Me.PresetsPanel.Controls.Add(Me.PresetT20ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT19ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT18ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT17ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT20NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT19NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT18NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT17NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT17Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT18Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT19Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT20Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT16)
        Me.PresetsPanel.Controls.Add(Me.PresetT16ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT16NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT15)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT14)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT13)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT12)
        Me.PresetsPanel.Controls.Add(Me.PresetT15ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT14ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT13ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT12ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT15NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT14NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT13NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT12NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT12Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT13Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT14Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT15Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT11)
        Me.PresetsPanel.Controls.Add(Me.PresetT11ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT11NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT10)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT9)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT8)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT7)
        Me.PresetsPanel.Controls.Add(Me.PresetT10ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT9ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT8ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT7ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT10NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT9NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT8NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT7NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT7Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT8Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT9Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT10Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT6)
        Me.PresetsPanel.Controls.Add(Me.PresetT6ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT6NameL1)
        Me.PresetsPanel.Controls.Add(Me.Preset1NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset2NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset3NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset4NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset5NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset18NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset17NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset16NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset10NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset9NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset8NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset7NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset6NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset15NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT15NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT14NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT13NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT12NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT11NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT10NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT9NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT8NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT7NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT6NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT5NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT4NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT3NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT2NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT1NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT19NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT18NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT17NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT16NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT20NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset1Break)
        Me.PresetsPanel.Controls.Add(Me.Preset3Break)
        Me.PresetsPanel.Controls.Add(Me.Preset2Break)
        Me.PresetsPanel.Controls.Add(Me.Preset17Break)
        Me.PresetsPanel.Controls.Add(Me.Preset5Break)
        Me.PresetsPanel.Controls.Add(Me.Preset4Break)
        Me.PresetsPanel.Controls.Add(Me.Preset6Break)
        Me.PresetsPanel.Controls.Add(Me.Preset7Break)
        Me.PresetsPanel.Controls.Add(Me.Preset8Break)
        Me.PresetsPanel.Controls.Add(Me.Preset9Break)
        Me.PresetsPanel.Controls.Add(Me.Preset10Break)
        Me.PresetsPanel.Controls.Add(Me.Preset11Break)
        Me.PresetsPanel.Controls.Add(Me.Preset12Break)
        Me.PresetsPanel.Controls.Add(Me.Preset13Break)
        Me.PresetsPanel.Controls.Add(Me.Preset14Break)
        Me.PresetsPanel.Controls.Add(Me.Preset15Break)
        Me.PresetsPanel.Controls.Add(Me.Preset16Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT6Break)
        Me.PresetsPanel.Controls.Add(Me.Preset18Break)
        Me.PresetsPanel.Controls.Add(Me.Preset19Break)
        Me.PresetsPanel.Controls.Add(Me.Preset20Break)
        Me.PresetsPanel.Controls.Add(Me.Preset21Break)
        Me.PresetsPanel.Controls.Add(Me.Preset22Break)
        Me.PresetsPanel.Controls.Add(Me.Preset23Break)
        Me.PresetsPanel.Controls.Add(Me.Preset24Break)
        Me.PresetsPanel.Controls.Add(Me.Preset25Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT2Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT1Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT3Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT4Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT5Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT7Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT8Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT9Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT10Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT11Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT13Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT12Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT14Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT15Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT16Break)
        Me.PresetsPanel.Controls.Add(Me.Preset14NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset13NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset12NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset11NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset20NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset19NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset25NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset24NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset23NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset22NameL2)
        Me.PresetsPanel.Controls.Add(Me.Preset21NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT6Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT11Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT16Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT40NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT39NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT39Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT40Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT40)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT39)
        Me.PresetsPanel.Controls.Add(Me.PresetT40Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT39Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT38NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT38ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT38NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT38Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT38)
        Me.PresetsPanel.Controls.Add(Me.PresetT38Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT37NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT37ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT37NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT37Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT37)
        Me.PresetsPanel.Controls.Add(Me.PresetT37Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT36NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT36ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT36NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT36Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT36)
        Me.PresetsPanel.Controls.Add(Me.PresetT36Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT35NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT34NameL2)
        Me.PresetsPanel.Controls.Add(Me.PresetT35ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT34ShowList)
        Me.PresetsPanel.Controls.Add(Me.PresetT35NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT34NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT34Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetT35Chem)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT35)
        Me.PresetsPanel.Controls.Add(Me.PresetNumT34)
        Me.PresetsPanel.Controls.Add(Me.PresetT35Break)
        Me.PresetsPanel.Controls.Add(Me.PresetT34Break)
        Me.PresetsPanel.Controls.Add(Me.PresetNum3)
        Me.PresetsPanel.Controls.Add(Me.Preset3NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum2)
        Me.PresetsPanel.Controls.Add(Me.Preset2NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum5)
        Me.PresetsPanel.Controls.Add(Me.Preset5NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum4)
        Me.PresetsPanel.Controls.Add(Me.Preset4NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum10)
        Me.PresetsPanel.Controls.Add(Me.Preset10NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum9)
        Me.PresetsPanel.Controls.Add(Me.Preset9NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum8)
        Me.PresetsPanel.Controls.Add(Me.Preset8NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum7)
        Me.PresetsPanel.Controls.Add(Me.Preset7NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetNum6)
        Me.PresetsPanel.Controls.Add(Me.Preset6NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT5NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT4NameL1)
        Me.PresetsPanel.Controls.Add(Me.PresetT3NameL1)
        Me.PresetsPanel.Location = New System.Drawing.Point(5, 5)
        Me.PresetsPanel.Name = "PresetsPanel"
        Me.PresetsPanel.Size = New System.Drawing.Size(262, 470)
        Me.PresetsPanel.AutoScroll = True
        '
        'Preset1NameL1
        '
        Me.Preset1NameL1.Location = New System.Drawing.Point(38, 0)
        Me.Preset1NameL1.Name = "Preset1NameL1"
        Me.Preset1NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum1
        '
        Me.PresetNum1.Location = New System.Drawing.Point(3, 2)
        Me.PresetNum1.Name = "PresetNum1"
        Me.PresetNum1.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum1.Text = "1"
        '
        'PresetT17Break
        '
        Me.PresetT17Break.Location = New System.Drawing.Point(0, 2415)
        Me.PresetT17Break.Name = "PresetT17Break"
        Me.PresetT17Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT17Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT18Break
        '
        Me.PresetT18Break.Location = New System.Drawing.Point(0, 2470)
        Me.PresetT18Break.Name = "PresetT18Break"
        Me.PresetT18Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT18Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT20Break
        '
        Me.PresetT20Break.Location = New System.Drawing.Point(0, 2580)
        Me.PresetT20Break.Name = "PresetT20Break"
        Me.PresetT20Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT20Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT19Break
        '
        Me.PresetT19Break.Location = New System.Drawing.Point(0, 2525)
        Me.PresetT19Break.Name = "PresetT19Break"
        Me.PresetT19Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT19Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'ShowCells
        '
        Me.ShowCells.Location = New System.Drawing.Point(450, 452)
        Me.ShowCells.Name = "ShowCells"
        Me.ShowCells.Size = New System.Drawing.Size(236, 20)
        Me.ShowCells.Text = "Show Cells"
        Me.ShowCells.UseVisualStyleBackColor = True
        '
        'CheckUseNodes
        '
        Me.CheckUseNodes.Location = New System.Drawing.Point(5, 485)
        Me.CheckUseNodes.Name = "CheckUseNodes"
        Me.CheckUseNodes.Size = New System.Drawing.Size(236, 20)
        Me.CheckUseNodes.Text = "Use Nodes"
        Me.CheckUseNodes.UseVisualStyleBackColor = True
        '
        'NameL2Sec
        '
        Me.NameL2Sec.Location = New System.Drawing.Point(5, 5)
        Me.NameL2Sec.Name = "NameL2Sec"
        Me.NameL2Sec.Size = New System.Drawing.Size(118, 21)
        Me.NameL2Sec.Items.AddRange(New Object() {"1 Sec", "2 Sec", "3 Sec", "4 Sec", "5 Sec"})
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(5, 29)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(236, 20)
        '
        'CVTimeoutLabel
        '
        Me.CVTimeoutLabel.Location = New System.Drawing.Point(5, 197)
        Me.CVTimeoutLabel.Name = "CVTimeoutLabel"
        Me.CVTimeoutLabel.Size = New System.Drawing.Size(230, 20)
        Me.CVTimeoutLabel.Text = "CV Timeout"
        '
        'CVTimeoutList
        '
        Me.CVTimeoutList.Location = New System.Drawing.Point(250, 195)
        Me.CVTimeoutList.Name = "CVTimeoutList"
        Me.CVTimeoutList.Size = New System.Drawing.Size(180, 21)
        '
        'PresetT21NameL2
        '
        Me.PresetT21NameL2.Location = New System.Drawing.Point(38, 2608)
        Me.PresetT21NameL2.Name = "PresetT21NameL2"
        Me.PresetT21NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT21ShowList
        '
        Me.PresetT21ShowList.Location = New System.Drawing.Point(172, 2585)
        Me.PresetT21ShowList.Name = "PresetT21ShowList"
        Me.PresetT21ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT21ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT21NameL1
        '
        Me.PresetT21NameL1.Location = New System.Drawing.Point(38, 2585)
        Me.PresetT21NameL1.Name = "PresetT21NameL1"
        Me.PresetT21NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT21Chem
        '
        Me.PresetT21Chem.Location = New System.Drawing.Point(172, 2609)
        Me.PresetT21Chem.Name = "PresetT21Chem"
        Me.PresetT21Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT21
        '
        Me.PresetNumT21.Location = New System.Drawing.Point(3, 2587)
        Me.PresetNumT21.Name = "PresetNumT21"
        Me.PresetNumT21.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT21.Text = "T21"
        '
        'PresetT21Break
        '
        Me.PresetT21Break.Location = New System.Drawing.Point(0, 2635)
        Me.PresetT21Break.Name = "PresetT21Break"
        Me.PresetT21Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT21Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT33NameL2
        '
        Me.PresetT33NameL2.Location = New System.Drawing.Point(38, 3268)
        Me.PresetT33NameL2.Name = "PresetT33NameL2"
        Me.PresetT33NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT33ShowList
        '
        Me.PresetT33ShowList.Location = New System.Drawing.Point(172, 3245)
        Me.PresetT33ShowList.Name = "PresetT33ShowList"
        Me.PresetT33ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT33ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT33NameL1
        '
        Me.PresetT33NameL1.Location = New System.Drawing.Point(38, 3245)
        Me.PresetT33NameL1.Name = "PresetT33NameL1"
        Me.PresetT33NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT33Chem
        '
        Me.PresetT33Chem.Location = New System.Drawing.Point(172, 3269)
        Me.PresetT33Chem.Name = "PresetT33Chem"
        Me.PresetT33Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT33
        '
        Me.PresetNumT33.Location = New System.Drawing.Point(3, 3247)
        Me.PresetNumT33.Name = "PresetNumT33"
        Me.PresetNumT33.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT33.Text = "T33"
        '
        'PresetT33Break
        '
        Me.PresetT33Break.Location = New System.Drawing.Point(0, 3295)
        Me.PresetT33Break.Name = "PresetT33Break"
        Me.PresetT33Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT33Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT32NameL2
        '
        Me.PresetT32NameL2.Location = New System.Drawing.Point(38, 3213)
        Me.PresetT32NameL2.Name = "PresetT32NameL2"
        Me.PresetT32NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT32ShowList
        '
        Me.PresetT32ShowList.Location = New System.Drawing.Point(172, 3190)
        Me.PresetT32ShowList.Name = "PresetT32ShowList"
        Me.PresetT32ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT32ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT32NameL1
        '
        Me.PresetT32NameL1.Location = New System.Drawing.Point(38, 3190)
        Me.PresetT32NameL1.Name = "PresetT32NameL1"
        Me.PresetT32NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT32Chem
        '
        Me.PresetT32Chem.Location = New System.Drawing.Point(172, 3214)
        Me.PresetT32Chem.Name = "PresetT32Chem"
        Me.PresetT32Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT32
        '
        Me.PresetNumT32.Location = New System.Drawing.Point(3, 3192)
        Me.PresetNumT32.Name = "PresetNumT32"
        Me.PresetNumT32.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT32.Text = "T32"
        '
        'PresetT32Break
        '
        Me.PresetT32Break.Location = New System.Drawing.Point(0, 3240)
        Me.PresetT32Break.Name = "PresetT32Break"
        Me.PresetT32Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT32Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT31NameL2
        '
        Me.PresetT31NameL2.Location = New System.Drawing.Point(38, 3158)
        Me.PresetT31NameL2.Name = "PresetT31NameL2"
        Me.PresetT31NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT31ShowList
        '
        Me.PresetT31ShowList.Location = New System.Drawing.Point(172, 3135)
        Me.PresetT31ShowList.Name = "PresetT31ShowList"
        Me.PresetT31ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT31ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT31NameL1
        '
        Me.PresetT31NameL1.Location = New System.Drawing.Point(38, 3135)
        Me.PresetT31NameL1.Name = "PresetT31NameL1"
        Me.PresetT31NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT31Chem
        '
        Me.PresetT31Chem.Location = New System.Drawing.Point(172, 3159)
        Me.PresetT31Chem.Name = "PresetT31Chem"
        Me.PresetT31Chem.Size = New System.Drawing.Size(60, 18)
        '
        'UploadGraph
        '
        Me.UploadGraph.Location = New System.Drawing.Point(195, 452)
        Me.UploadGraph.Name = "UploadGraph"
        Me.UploadGraph.Size = New System.Drawing.Size(180, 23)
        Me.UploadGraph.Text = "Upload Graph"
        Me.UploadGraph.UseVisualStyleBackColor = True
        '
        'SaveWebBut
        '
        Me.SaveWebBut.Location = New System.Drawing.Point(575, 452)
        Me.SaveWebBut.Name = "SaveWebBut"
        Me.SaveWebBut.Size = New System.Drawing.Size(180, 23)
        Me.SaveWebBut.Text = "Save Web"
        Me.SaveWebBut.UseVisualStyleBackColor = True
        '
        'DownloadInstruction
        '
        Me.DownloadInstruction.Location = New System.Drawing.Point(5, 480)
        Me.DownloadInstruction.Name = "DownloadInstruction"
        Me.DownloadInstruction.Size = New System.Drawing.Size(766, 40)
        Me.DownloadInstruction.Multiline = True
        Me.DownloadInstruction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'ManualTermLabel
        '
        Me.ManualTermLabel.Location = New System.Drawing.Point(5, 263)
        Me.ManualTermLabel.Name = "ManualTermLabel"
        Me.ManualTermLabel.Size = New System.Drawing.Size(230, 20)
        Me.ManualTermLabel.Text = "Manual Term"
        '
        'ManualTermList
        '
        Me.ManualTermList.Location = New System.Drawing.Point(250, 261)
        Me.ManualTermList.Name = "ManualTermList"
        Me.ManualTermList.Size = New System.Drawing.Size(180, 21)
        '
        'SlowAvgAmpsOUT
        '
        Me.SlowAvgAmpsOUT.Location = New System.Drawing.Point(255, 5)
        Me.SlowAvgAmpsOUT.Name = "SlowAvgAmpsOUT"
        Me.SlowAvgAmpsOUT.Size = New System.Drawing.Size(236, 20)
        Me.SlowAvgAmpsOUT.Text = "Slow Avg Amps"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(255, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(236, 20)
        '
        'DataSetChg
        '
        Me.DataSetChg.DataSetName = "DataSetChg"
        '
        'CustomFuelLabel
        '
        Me.CustomFuelLabel.Location = New System.Drawing.Point(5, 65)
        Me.CustomFuelLabel.Name = "CustomFuelLabel"
        Me.CustomFuelLabel.Size = New System.Drawing.Size(230, 20)
        Me.CustomFuelLabel.Text = "Custom Fuel"
        '
        'CustomFuelList
        '
        Me.CustomFuelList.Location = New System.Drawing.Point(250, 63)
        Me.CustomFuelList.Name = "CustomFuelList"
        Me.CustomFuelList.Size = New System.Drawing.Size(180, 21)
        '
        'GraphChangedOUT
        '
        Me.GraphChangedOUT.Location = New System.Drawing.Point(670, 591)
        Me.GraphChangedOUT.Name = "GraphChangedOUT"
        Me.GraphChangedOUT.Size = New System.Drawing.Size(110, 20)
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(255, 53)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(118, 20)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(255, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(236, 20)
        '
        'WebPresetsBindingSource
        '
        Me.WebPresetsBindingSource.DataMember = "WebPresets"
        Me.WebPresetsBindingSource.DataSource = Me.DataSetWeb
        '
        'DataSetWeb
        '
        Me.DataSetWeb.DataSetName = "DataSetWeb"
        '
        'PackCapacityList
        '
        Me.PackCapacityList.Location = New System.Drawing.Point(250, 393)
        Me.PackCapacityList.Name = "PackCapacityList"
        Me.PackCapacityList.Size = New System.Drawing.Size(180, 21)
        '
        'WebFilter
        '
        Me.WebFilter.Location = New System.Drawing.Point(5, 452)
        Me.WebFilter.Name = "WebFilter"
        Me.WebFilter.Size = New System.Drawing.Size(180, 23)
        Me.WebFilter.Items.AddRange(New Object() {"Select a Filter", "Only Show Factory Tested Presets", "Only Show Presets Not Factory Tested", "Only Show Presets for the PowerLab 8v2"})
        Me.WebFilter.Text = "Select a Filter"
        '
        'DischargeProfileLabel
        '
        Me.DischargeProfileLabel.Location = New System.Drawing.Point(5, 131)
        Me.DischargeProfileLabel.Name = "DischargeProfileLabel"
        Me.DischargeProfileLabel.Size = New System.Drawing.Size(230, 20)
        Me.DischargeProfileLabel.Text = "Discharge Profile"
        '
        'DischargeProfileList
        '
        Me.DischargeProfileList.Location = New System.Drawing.Point(250, 129)
        Me.DischargeProfileList.Name = "DischargeProfileList"
        Me.DischargeProfileList.Size = New System.Drawing.Size(180, 21)
        '
        'CheckAmpsDschRange
        '
        Me.CheckAmpsDschRange.Location = New System.Drawing.Point(255, 101)
        Me.CheckAmpsDschRange.Name = "CheckAmpsDschRange"
        Me.CheckAmpsDschRange.Size = New System.Drawing.Size(236, 20)
        Me.CheckAmpsDschRange.Text = "Amps Dsch Range"
        Me.CheckAmpsDschRange.UseVisualStyleBackColor = True
        '
        'CheckRegenEnable
        '
        Me.CheckRegenEnable.Location = New System.Drawing.Point(255, 125)
        Me.CheckRegenEnable.Name = "CheckRegenEnable"
        Me.CheckRegenEnable.Size = New System.Drawing.Size(236, 20)
        Me.CheckRegenEnable.Text = "Regen Enable"
        Me.CheckRegenEnable.UseVisualStyleBackColor = True
        '
        'RegenVSetOUT
        '
        Me.RegenVSetOUT.Location = New System.Drawing.Point(255, 149)
        Me.RegenVSetOUT.Name = "RegenVSetOUT"
        Me.RegenVSetOUT.Size = New System.Drawing.Size(236, 20)
        Me.RegenVSetOUT.Text = "Regen V Set"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(255, 173)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(236, 20)
        '
        'SupplyOUT2
        '
        Me.SupplyOUT2.Location = New System.Drawing.Point(255, 197)
        Me.SupplyOUT2.Name = "SupplyOUT2"
        Me.SupplyOUT2.Size = New System.Drawing.Size(236, 20)
        Me.SupplyOUT2.Text = "Supply OUT2"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(255, 221)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(236, 20)
        '
        'LSupplyOUT
        '
        Me.LSupplyOUT.Location = New System.Drawing.Point(255, 245)
        Me.LSupplyOUT.Name = "LSupplyOUT"
        Me.LSupplyOUT.Size = New System.Drawing.Size(236, 20)
        Me.LSupplyOUT.Text = "L Supply"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(255, 269)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(236, 20)
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(255, 293)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(118, 20)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(255, 317)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(236, 20)
        '
        'RegenDschFailedMOUT
        '
        Me.RegenDschFailedMOUT.Location = New System.Drawing.Point(5, 71)
        Me.RegenDschFailedMOUT.Name = "RegenDschFailedMOUT"
        Me.RegenDschFailedMOUT.Size = New System.Drawing.Size(236, 20)
        Me.RegenDschFailedMOUT.Text = "Regen Dsch Failed M"
        '
        'SafetyChgStopList
        '
        Me.SafetyChgStopList.Location = New System.Drawing.Point(250, 129)
        Me.SafetyChgStopList.Name = "SafetyChgStopList"
        Me.SafetyChgStopList.Size = New System.Drawing.Size(180, 21)
        '
        'SafetyChgStopLabel
        '
        Me.SafetyChgStopLabel.Location = New System.Drawing.Point(5, 131)
        Me.SafetyChgStopLabel.Name = "SafetyChgStopLabel"
        Me.SafetyChgStopLabel.Size = New System.Drawing.Size(230, 20)
        Me.SafetyChgStopLabel.Text = "Safety Chg Stop"
        '
        'TreeViewWeb
        '
        Me.TreeViewWeb.Location = New System.Drawing.Point(5, 5)
        Me.TreeViewWeb.Name = "TreeViewWeb"
        Me.TreeViewWeb.Size = New System.Drawing.Size(180, 440)
        '
        'GenerateFuelOUT
        '
        Me.GenerateFuelOUT.Location = New System.Drawing.Point(255, 341)
        Me.GenerateFuelOUT.Name = "GenerateFuelOUT"
        Me.GenerateFuelOUT.Size = New System.Drawing.Size(236, 20)
        Me.GenerateFuelOUT.Text = "Generate Fuel"
        '
        'CellsSPanel
        '
        Me.CellsSPanel.Controls.Add(Me.Batt5SLabel)
        Me.CellsSPanel.Controls.Add(Me.Battery3SOUT)
        Me.CellsSPanel.Controls.Add(Me.CyclesSLabel)
        Me.CellsSPanel.Controls.Add(Me.Battery4SOUT)
        Me.CellsSPanel.Controls.Add(Me.CyclesSOUT)
        Me.CellsSPanel.Controls.Add(Me.Batt1SLabel)
        Me.CellsSPanel.Controls.Add(Me.Batt8SLabel)
        Me.CellsSPanel.Controls.Add(Me.Battery1SOUT)
        Me.CellsSPanel.Controls.Add(Me.Batt7SLabel)
        Me.CellsSPanel.Controls.Add(Me.CurrentSLabel)
        Me.CellsSPanel.Controls.Add(Me.Battery6SOUT)
        Me.CellsSPanel.Controls.Add(Me.Batt2SLabel)
        Me.CellsSPanel.Controls.Add(Me.Batt6SLabel)
        Me.CellsSPanel.Controls.Add(Me.Battery2SOUT)
        Me.CellsSPanel.Controls.Add(Me.Battery5SOUT)
        Me.CellsSPanel.Controls.Add(Me.Batt3SLabel)
        Me.CellsSPanel.Controls.Add(Me.Batt4SLabel)
        Me.CellsSPanel.Controls.Add(Me.Battery8SOUT)
        Me.CellsSPanel.Controls.Add(Me.Battery7SOUT)
        Me.CellsSPanel.Controls.Add(Me.Fuel1SLabel)
        Me.CellsSPanel.Controls.Add(Me.BypassSHeader)
        Me.CellsSPanel.Controls.Add(Me.Fuel1SOUT)
        Me.CellsSPanel.Controls.Add(Me.VoltsSHeader)
        Me.CellsSPanel.Controls.Add(Me.SetAmpsSLabel)
        Me.CellsSPanel.Controls.Add(Me.SetAmpsSOUT)
        Me.CellsSPanel.Controls.Add(Me.PackSumSLabel)
        Me.CellsSPanel.Controls.Add(Me.PackSumSOUT)
        Me.CellsSPanel.Controls.Add(Me.CurrentSOUT)
        Me.CellsSPanel.Location = New System.Drawing.Point(390, 5)
        Me.CellsSPanel.Name = "CellsSPanel"
        Me.CellsSPanel.Size = New System.Drawing.Size(380, 440)
        Me.CellsSPanel.AutoScroll = True
        Me.CellsSPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Batt5SLabel
        '
        Me.Batt5SLabel.Location = New System.Drawing.Point(5, 5)
        Me.Batt5SLabel.Name = "Batt5SLabel"
        Me.Batt5SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt5SLabel.Text = "Batt5 S"
        '
        'Battery3SOUT
        '
        Me.Battery3SOUT.Location = New System.Drawing.Point(5, 27)
        Me.Battery3SOUT.Name = "Battery3SOUT"
        Me.Battery3SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery3SOUT.Text = "Battery3 S"
        '
        'CyclesSLabel
        '
        Me.CyclesSLabel.Location = New System.Drawing.Point(5, 51)
        Me.CyclesSLabel.Name = "CyclesSLabel"
        Me.CyclesSLabel.Size = New System.Drawing.Size(118, 20)
        Me.CyclesSLabel.Text = "Cycles S"
        '
        'Battery4SOUT
        '
        Me.Battery4SOUT.Location = New System.Drawing.Point(5, 71)
        Me.Battery4SOUT.Name = "Battery4SOUT"
        Me.Battery4SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery4SOUT.Text = "Battery4 S"
        '
        'CyclesSOUT
        '
        Me.CyclesSOUT.Location = New System.Drawing.Point(127, 49)
        Me.CyclesSOUT.Name = "CyclesSOUT"
        Me.CyclesSOUT.Size = New System.Drawing.Size(118, 20)
        Me.CyclesSOUT.Text = "Cycles S"
        '
        'Batt1SLabel
        '
        Me.Batt1SLabel.Location = New System.Drawing.Point(5, 93)
        Me.Batt1SLabel.Name = "Batt1SLabel"
        Me.Batt1SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt1SLabel.Text = "Batt1 S"
        '
        'Batt8SLabel
        '
        Me.Batt8SLabel.Location = New System.Drawing.Point(5, 115)
        Me.Batt8SLabel.Name = "Batt8SLabel"
        Me.Batt8SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt8SLabel.Text = "Batt8 S"
        '
        'Battery1SOUT
        '
        Me.Battery1SOUT.Location = New System.Drawing.Point(5, 137)
        Me.Battery1SOUT.Name = "Battery1SOUT"
        Me.Battery1SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery1SOUT.Text = "Battery1 S"
        '
        'Batt7SLabel
        '
        Me.Batt7SLabel.Location = New System.Drawing.Point(5, 159)
        Me.Batt7SLabel.Name = "Batt7SLabel"
        Me.Batt7SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt7SLabel.Text = "Batt7 S"
        '
        'CurrentSLabel
        '
        Me.CurrentSLabel.Location = New System.Drawing.Point(5, 183)
        Me.CurrentSLabel.Name = "CurrentSLabel"
        Me.CurrentSLabel.Size = New System.Drawing.Size(118, 20)
        Me.CurrentSLabel.Text = "Current S"
        '
        'Battery6SOUT
        '
        Me.Battery6SOUT.Location = New System.Drawing.Point(5, 203)
        Me.Battery6SOUT.Name = "Battery6SOUT"
        Me.Battery6SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery6SOUT.Text = "Battery6 S"
        '
        'Batt2SLabel
        '
        Me.Batt2SLabel.Location = New System.Drawing.Point(5, 225)
        Me.Batt2SLabel.Name = "Batt2SLabel"
        Me.Batt2SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt2SLabel.Text = "Batt2 S"
        '
        'Batt6SLabel
        '
        Me.Batt6SLabel.Location = New System.Drawing.Point(5, 247)
        Me.Batt6SLabel.Name = "Batt6SLabel"
        Me.Batt6SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt6SLabel.Text = "Batt6 S"
        '
        'Battery2SOUT
        '
        Me.Battery2SOUT.Location = New System.Drawing.Point(5, 269)
        Me.Battery2SOUT.Name = "Battery2SOUT"
        Me.Battery2SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery2SOUT.Text = "Battery2 S"
        '
        'Battery5SOUT
        '
        Me.Battery5SOUT.Location = New System.Drawing.Point(5, 291)
        Me.Battery5SOUT.Name = "Battery5SOUT"
        Me.Battery5SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery5SOUT.Text = "Battery5 S"
        '
        'PresetNumT31
        '
        Me.PresetNumT31.Location = New System.Drawing.Point(3, 3137)
        Me.PresetNumT31.Name = "PresetNumT31"
        Me.PresetNumT31.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT31.Text = "T31"
        '
        'PresetT31Break
        '
        Me.PresetT31Break.Location = New System.Drawing.Point(0, 3185)
        Me.PresetT31Break.Name = "PresetT31Break"
        Me.PresetT31Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT31Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT30NameL2
        '
        Me.PresetT30NameL2.Location = New System.Drawing.Point(38, 3103)
        Me.PresetT30NameL2.Name = "PresetT30NameL2"
        Me.PresetT30NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT29NameL2
        '
        Me.PresetT29NameL2.Location = New System.Drawing.Point(38, 3048)
        Me.PresetT29NameL2.Name = "PresetT29NameL2"
        Me.PresetT29NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT30ShowList
        '
        Me.PresetT30ShowList.Location = New System.Drawing.Point(172, 3080)
        Me.PresetT30ShowList.Name = "PresetT30ShowList"
        Me.PresetT30ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT30ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT29ShowList
        '
        Me.PresetT29ShowList.Location = New System.Drawing.Point(172, 3025)
        Me.PresetT29ShowList.Name = "PresetT29ShowList"
        Me.PresetT29ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT29ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT30NameL1
        '
        Me.PresetT30NameL1.Location = New System.Drawing.Point(38, 3080)
        Me.PresetT30NameL1.Name = "PresetT30NameL1"
        Me.PresetT30NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT29NameL1
        '
        Me.PresetT29NameL1.Location = New System.Drawing.Point(38, 3025)
        Me.PresetT29NameL1.Name = "PresetT29NameL1"
        Me.PresetT29NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT29Chem
        '
        Me.PresetT29Chem.Location = New System.Drawing.Point(172, 3049)
        Me.PresetT29Chem.Name = "PresetT29Chem"
        Me.PresetT29Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT30Chem
        '
        Me.PresetT30Chem.Location = New System.Drawing.Point(172, 3104)
        Me.PresetT30Chem.Name = "PresetT30Chem"
        Me.PresetT30Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT30
        '
        Me.PresetNumT30.Location = New System.Drawing.Point(3, 3082)
        Me.PresetNumT30.Name = "PresetNumT30"
        Me.PresetNumT30.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT30.Text = "T30"
        '
        'PresetNumT29
        '
        Me.PresetNumT29.Location = New System.Drawing.Point(3, 3027)
        Me.PresetNumT29.Name = "PresetNumT29"
        Me.PresetNumT29.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT29.Text = "T29"
        '
        'PresetT30Break
        '
        Me.PresetT30Break.Location = New System.Drawing.Point(0, 3130)
        Me.PresetT30Break.Name = "PresetT30Break"
        Me.PresetT30Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT30Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT29Break
        '
        Me.PresetT29Break.Location = New System.Drawing.Point(0, 3075)
        Me.PresetT29Break.Name = "PresetT29Break"
        Me.PresetT29Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT29Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT28NameL2
        '
        Me.PresetT28NameL2.Location = New System.Drawing.Point(38, 2993)
        Me.PresetT28NameL2.Name = "PresetT28NameL2"
        Me.PresetT28NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT28ShowList
        '
        Me.PresetT28ShowList.Location = New System.Drawing.Point(172, 2970)
        Me.PresetT28ShowList.Name = "PresetT28ShowList"
        Me.PresetT28ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT28ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT28NameL1
        '
        Me.PresetT28NameL1.Location = New System.Drawing.Point(38, 2970)
        Me.PresetT28NameL1.Name = "PresetT28NameL1"
        Me.PresetT28NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT28Chem
        '
        Me.PresetT28Chem.Location = New System.Drawing.Point(172, 2994)
        Me.PresetT28Chem.Name = "PresetT28Chem"
        Me.PresetT28Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT28
        '
        Me.PresetNumT28.Location = New System.Drawing.Point(3, 2972)
        Me.PresetNumT28.Name = "PresetNumT28"
        Me.PresetNumT28.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT28.Text = "T28"
        '
        'PresetT28Break
        '
        Me.PresetT28Break.Location = New System.Drawing.Point(0, 3020)
        Me.PresetT28Break.Name = "PresetT28Break"
        Me.PresetT28Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT28Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT27NameL2
        '
        Me.PresetT27NameL2.Location = New System.Drawing.Point(38, 2938)
        Me.PresetT27NameL2.Name = "PresetT27NameL2"
        Me.PresetT27NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT27ShowList
        '
        Me.PresetT27ShowList.Location = New System.Drawing.Point(172, 2915)
        Me.PresetT27ShowList.Name = "PresetT27ShowList"
        Me.PresetT27ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT27ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT27NameL1
        '
        Me.PresetT27NameL1.Location = New System.Drawing.Point(38, 2915)
        Me.PresetT27NameL1.Name = "PresetT27NameL1"
        Me.PresetT27NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT27Chem
        '
        Me.PresetT27Chem.Location = New System.Drawing.Point(172, 2939)
        Me.PresetT27Chem.Name = "PresetT27Chem"
        Me.PresetT27Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT27
        '
        Me.PresetNumT27.Location = New System.Drawing.Point(3, 2917)
        Me.PresetNumT27.Name = "PresetNumT27"
        Me.PresetNumT27.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT27.Text = "T27"
        '
        'PresetT27Break
        '
        Me.PresetT27Break.Location = New System.Drawing.Point(0, 2965)
        Me.PresetT27Break.Name = "PresetT27Break"
        Me.PresetT27Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT27Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT26NameL2
        '
        Me.PresetT26NameL2.Location = New System.Drawing.Point(38, 2883)
        Me.PresetT26NameL2.Name = "PresetT26NameL2"
        Me.PresetT26NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT26ShowList
        '
        Me.PresetT26ShowList.Location = New System.Drawing.Point(172, 2860)
        Me.PresetT26ShowList.Name = "PresetT26ShowList"
        Me.PresetT26ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT26ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT26NameL1
        '
        Me.PresetT26NameL1.Location = New System.Drawing.Point(38, 2860)
        Me.PresetT26NameL1.Name = "PresetT26NameL1"
        Me.PresetT26NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT26Chem
        '
        Me.PresetT26Chem.Location = New System.Drawing.Point(172, 2884)
        Me.PresetT26Chem.Name = "PresetT26Chem"
        Me.PresetT26Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Batt3SLabel
        '
        Me.Batt3SLabel.Location = New System.Drawing.Point(5, 313)
        Me.Batt3SLabel.Name = "Batt3SLabel"
        Me.Batt3SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt3SLabel.Text = "Batt3 S"
        '
        'Batt4SLabel
        '
        Me.Batt4SLabel.Location = New System.Drawing.Point(5, 335)
        Me.Batt4SLabel.Name = "Batt4SLabel"
        Me.Batt4SLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt4SLabel.Text = "Batt4 S"
        '
        'Battery8SOUT
        '
        Me.Battery8SOUT.Location = New System.Drawing.Point(5, 357)
        Me.Battery8SOUT.Name = "Battery8SOUT"
        Me.Battery8SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery8SOUT.Text = "Battery8 S"
        '
        'Battery7SOUT
        '
        Me.Battery7SOUT.Location = New System.Drawing.Point(5, 379)
        Me.Battery7SOUT.Name = "Battery7SOUT"
        Me.Battery7SOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery7SOUT.Text = "Battery7 S"
        '
        'Fuel1SLabel
        '
        Me.Fuel1SLabel.Location = New System.Drawing.Point(5, 403)
        Me.Fuel1SLabel.Name = "Fuel1SLabel"
        Me.Fuel1SLabel.Size = New System.Drawing.Size(118, 20)
        Me.Fuel1SLabel.Text = "Fuel1 S"
        '
        'BypassSHeader
        '
        Me.BypassSHeader.Location = New System.Drawing.Point(5, 423)
        Me.BypassSHeader.Name = "BypassSHeader"
        Me.BypassSHeader.Size = New System.Drawing.Size(236, 20)
        Me.BypassSHeader.Text = "Bypass S"
        '
        'Fuel1SOUT
        '
        Me.Fuel1SOUT.Location = New System.Drawing.Point(127, 401)
        Me.Fuel1SOUT.Name = "Fuel1SOUT"
        Me.Fuel1SOUT.Size = New System.Drawing.Size(118, 20)
        Me.Fuel1SOUT.Text = "Fuel1 S"
        '
        'VoltsSHeader
        '
        Me.VoltsSHeader.Location = New System.Drawing.Point(5, 445)
        Me.VoltsSHeader.Name = "VoltsSHeader"
        Me.VoltsSHeader.Size = New System.Drawing.Size(236, 20)
        Me.VoltsSHeader.Text = "Volts S"
        '
        'SetAmpsSLabel
        '
        Me.SetAmpsSLabel.Location = New System.Drawing.Point(5, 469)
        Me.SetAmpsSLabel.Name = "SetAmpsSLabel"
        Me.SetAmpsSLabel.Size = New System.Drawing.Size(118, 20)
        Me.SetAmpsSLabel.Text = "Set Amps S"
        '
        'SetAmpsSOUT
        '
        Me.SetAmpsSOUT.Location = New System.Drawing.Point(127, 467)
        Me.SetAmpsSOUT.Name = "SetAmpsSOUT"
        Me.SetAmpsSOUT.Size = New System.Drawing.Size(118, 20)
        Me.SetAmpsSOUT.Text = "Set Amps S"
        '
        'PackSumSLabel
        '
        Me.PackSumSLabel.Location = New System.Drawing.Point(5, 491)
        Me.PackSumSLabel.Name = "PackSumSLabel"
        Me.PackSumSLabel.Size = New System.Drawing.Size(118, 20)
        Me.PackSumSLabel.Text = "Pack Sum S"
        '
        'PackSumSOUT
        '
        Me.PackSumSOUT.Location = New System.Drawing.Point(127, 489)
        Me.PackSumSOUT.Name = "PackSumSOUT"
        Me.PackSumSOUT.Size = New System.Drawing.Size(118, 20)
        Me.PackSumSOUT.Text = "Pack Sum S"
        '
        'CurrentSOUT
        '
        Me.CurrentSOUT.Location = New System.Drawing.Point(127, 181)
        Me.CurrentSOUT.Name = "CurrentSOUT"
        Me.CurrentSOUT.Size = New System.Drawing.Size(118, 20)
        Me.CurrentSOUT.Text = "Current S"
        '
        'SupplySPanel
        '
        Me.SupplySPanel.Controls.Add(Me.RegenDschFailedSOUT)
        Me.SupplySPanel.Controls.Add(Me.SupplySLabel)
        Me.SupplySPanel.Controls.Add(Me.SupplySOUT)
        Me.SupplySPanel.Controls.Add(Me.SupplyWattsSLabel)
        Me.SupplySPanel.Controls.Add(Me.PowerStatusSOUT)
        Me.SupplySPanel.Controls.Add(Me.WattsSOUT)
        Me.SupplySPanel.Controls.Add(Me.PowerStatusSLabel)
        Me.SupplySPanel.Controls.Add(Me.AhOutSLabel)
        Me.SupplySPanel.Controls.Add(Me.AhOutSOUT)
        Me.SupplySPanel.Controls.Add(Me.AhInSLabel)
        Me.SupplySPanel.Controls.Add(Me.AhInSOUT)
        Me.SupplySPanel.Location = New System.Drawing.Point(390, 240)
        Me.SupplySPanel.Name = "SupplySPanel"
        Me.SupplySPanel.Size = New System.Drawing.Size(380, 205)
        Me.SupplySPanel.AutoScroll = True
        Me.SupplySPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'RegenDschFailedSOUT
        '
        Me.RegenDschFailedSOUT.Location = New System.Drawing.Point(5, 5)
        Me.RegenDschFailedSOUT.Name = "RegenDschFailedSOUT"
        Me.RegenDschFailedSOUT.Size = New System.Drawing.Size(236, 20)
        Me.RegenDschFailedSOUT.Text = "Regen Dsch Failed S"
        '
        'SupplySLabel
        '
        Me.SupplySLabel.Location = New System.Drawing.Point(5, 29)
        Me.SupplySLabel.Name = "SupplySLabel"
        Me.SupplySLabel.Size = New System.Drawing.Size(118, 20)
        Me.SupplySLabel.Text = "Supply S"
        '
        'SupplySOUT
        '
        Me.SupplySOUT.Location = New System.Drawing.Point(127, 27)
        Me.SupplySOUT.Name = "SupplySOUT"
        Me.SupplySOUT.Size = New System.Drawing.Size(118, 20)
        Me.SupplySOUT.Text = "Supply S"
        '
        'SupplyWattsSLabel
        '
        Me.SupplyWattsSLabel.Location = New System.Drawing.Point(5, 49)
        Me.SupplyWattsSLabel.Name = "SupplyWattsSLabel"
        Me.SupplyWattsSLabel.Size = New System.Drawing.Size(236, 20)
        Me.SupplyWattsSLabel.Text = "Supply Watts S"
        '
        'PowerStatusSOUT
        '
        Me.PowerStatusSOUT.Location = New System.Drawing.Point(5, 71)
        Me.PowerStatusSOUT.Name = "PowerStatusSOUT"
        Me.PowerStatusSOUT.Size = New System.Drawing.Size(236, 20)
        Me.PowerStatusSOUT.Text = "Power Status S"
        '
        'WattsSOUT
        '
        Me.WattsSOUT.Location = New System.Drawing.Point(5, 93)
        Me.WattsSOUT.Name = "WattsSOUT"
        Me.WattsSOUT.Size = New System.Drawing.Size(236, 20)
        Me.WattsSOUT.Text = "Watts S"
        '
        'PowerStatusSLabel
        '
        Me.PowerStatusSLabel.Location = New System.Drawing.Point(5, 115)
        Me.PowerStatusSLabel.Name = "PowerStatusSLabel"
        Me.PowerStatusSLabel.Size = New System.Drawing.Size(236, 20)
        Me.PowerStatusSLabel.Text = "Power Status S"
        '
        'SupplyMPanel
        '
        Me.SupplyMPanel.Controls.Add(Me.WattsMOUT)
        Me.SupplyMPanel.Controls.Add(Me.SupplyWattsMLabel)
        Me.SupplyMPanel.Controls.Add(Me.SupplyMOUT)
        Me.SupplyMPanel.Controls.Add(Me.RegenDschFailedMOUT)
        Me.SupplyMPanel.Controls.Add(Me.StartSupplyOUT)
        Me.SupplyMPanel.Controls.Add(Me.Label95)
        Me.SupplyMPanel.Controls.Add(Me.PowerStatusMOUT)
        Me.SupplyMPanel.Controls.Add(Me.AhOutMLabel)
        Me.SupplyMPanel.Controls.Add(Me.AhOutMOUT)
        Me.SupplyMPanel.Controls.Add(Me.AhInMLabel)
        Me.SupplyMPanel.Controls.Add(Me.AhInMOUT)
        Me.SupplyMPanel.Location = New System.Drawing.Point(5, 240)
        Me.SupplyMPanel.Name = "SupplyMPanel"
        Me.SupplyMPanel.Size = New System.Drawing.Size(380, 205)
        Me.SupplyMPanel.AutoScroll = True
        Me.SupplyMPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'StartSupplyOUT
        '
        Me.StartSupplyOUT.Location = New System.Drawing.Point(5, 93)
        Me.StartSupplyOUT.Name = "StartSupplyOUT"
        Me.StartSupplyOUT.Size = New System.Drawing.Size(236, 20)
        Me.StartSupplyOUT.Text = "Start Supply"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(5, 115)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(236, 20)
        '
        'MaxCellOUT
        '
        Me.MaxCellOUT.Location = New System.Drawing.Point(255, 365)
        Me.MaxCellOUT.Name = "MaxCellOUT"
        Me.MaxCellOUT.Size = New System.Drawing.Size(236, 20)
        Me.MaxCellOUT.Text = "Max Cell"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(255, 389)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(236, 20)
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.SupplyCLimitList)
        Me.Panel7.Controls.Add(Me.Label19)
        Me.Panel7.Controls.Add(Me.Label33)
        Me.Panel7.Controls.Add(Me.Label42)
        Me.Panel7.Controls.Add(Me.RegenMaxAmpsList)
        Me.Panel7.Controls.Add(Me.BatteryCutOffList)
        Me.Panel7.Controls.Add(Me.Label48)
        Me.Panel7.Controls.Add(Me.BatteryCLimitList)
        Me.Panel7.Controls.Add(Me.Label50)
        Me.Panel7.Controls.Add(Me.BatteryTypeList)
        Me.Panel7.Controls.Add(Me.RegenVSetList)
        Me.Panel7.Controls.Add(Me.Label94)
        Me.Panel7.Controls.Add(Me.BatteryEnabled)
        Me.Panel7.Controls.Add(Me.SupplyEnabled)
        Me.Panel7.Controls.Add(Me.WarnDOD)
        Me.Panel7.Controls.Add(Me.EnableRegen)
        Me.Panel7.Controls.Add(Me.ChooseSource)
        Me.Panel7.Controls.Add(Me.SupplyCutOffList)
        Me.Panel7.Controls.Add(Me.Label26)
        Me.Panel7.Controls.Add(Me.TotalCLimitOUT)
        Me.Panel7.Controls.Add(Me.TotalRegenMaxAmpsOUT)
        Me.Panel7.Controls.Add(Me.TotalBatteryCLimitOUT)
        Me.Panel7.Location = New System.Drawing.Point(5, 5)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(766, 230)
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(5, 53)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(236, 20)
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(5, 77)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(236, 20)
        '
        'RegenMaxAmpsList
        '
        Me.RegenMaxAmpsList.Location = New System.Drawing.Point(5, 101)
        Me.RegenMaxAmpsList.Name = "RegenMaxAmpsList"
        Me.RegenMaxAmpsList.Size = New System.Drawing.Size(118, 21)
        '
        'BatteryCutOffList
        '
        Me.BatteryCutOffList.Location = New System.Drawing.Point(5, 125)
        Me.BatteryCutOffList.Name = "BatteryCutOffList"
        Me.BatteryCutOffList.Size = New System.Drawing.Size(118, 21)
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(5, 149)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(236, 20)
        '
        'BatteryCLimitList
        '
        Me.BatteryCLimitList.Location = New System.Drawing.Point(5, 173)
        Me.BatteryCLimitList.Name = "BatteryCLimitList"
        Me.BatteryCLimitList.Size = New System.Drawing.Size(118, 21)
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(5, 197)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(236, 20)
        '
        'BatteryTypeList
        '
        Me.BatteryTypeList.Location = New System.Drawing.Point(255, 5)
        Me.BatteryTypeList.Name = "BatteryTypeList"
        Me.BatteryTypeList.Size = New System.Drawing.Size(118, 21)
        '
        'RegenVSetList
        '
        Me.RegenVSetList.Location = New System.Drawing.Point(255, 29)
        Me.RegenVSetList.Name = "RegenVSetList"
        Me.RegenVSetList.Size = New System.Drawing.Size(118, 21)
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(255, 53)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(236, 20)
        '
        'BatteryEnabled
        '
        Me.BatteryEnabled.Location = New System.Drawing.Point(255, 77)
        Me.BatteryEnabled.Name = "BatteryEnabled"
        Me.BatteryEnabled.Size = New System.Drawing.Size(236, 20)
        Me.BatteryEnabled.Text = "Battery Enabled"
        Me.BatteryEnabled.UseVisualStyleBackColor = True
        '
        'SupplyEnabled
        '
        Me.SupplyEnabled.Location = New System.Drawing.Point(255, 101)
        Me.SupplyEnabled.Name = "SupplyEnabled"
        Me.SupplyEnabled.Size = New System.Drawing.Size(236, 20)
        Me.SupplyEnabled.Text = "Supply Enabled"
        Me.SupplyEnabled.UseVisualStyleBackColor = True
        '
        'WarnDOD
        '
        Me.WarnDOD.Location = New System.Drawing.Point(255, 125)
        Me.WarnDOD.Name = "WarnDOD"
        Me.WarnDOD.Size = New System.Drawing.Size(236, 20)
        Me.WarnDOD.Text = "Warn DOD"
        Me.WarnDOD.UseVisualStyleBackColor = True
        '
        'EnableRegen
        '
        Me.EnableRegen.Location = New System.Drawing.Point(255, 149)
        Me.EnableRegen.Name = "EnableRegen"
        Me.EnableRegen.Size = New System.Drawing.Size(236, 20)
        Me.EnableRegen.Text = "Enable Regen"
        Me.EnableRegen.UseVisualStyleBackColor = True
        '
        'Battery24VOUT
        '
        Me.Battery24VOUT.Location = New System.Drawing.Point(255, 413)
        Me.Battery24VOUT.Name = "Battery24VOUT"
        Me.Battery24VOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery24VOUT.Text = "Battery24 V"
        '
        'OEMPasswordOUT
        '
        Me.OEMPasswordOUT.Location = New System.Drawing.Point(600, 3)
        Me.OEMPasswordOUT.Name = "OEMPasswordOUT"
        Me.OEMPasswordOUT.Size = New System.Drawing.Size(180, 20)
        '
        'ChooseSource
        '
        Me.ChooseSource.Location = New System.Drawing.Point(255, 173)
        Me.ChooseSource.Name = "ChooseSource"
        Me.ChooseSource.Size = New System.Drawing.Size(236, 20)
        Me.ChooseSource.Text = "Choose Source"
        Me.ChooseSource.UseVisualStyleBackColor = True
        '
        'CCCVDschLabel
        '
        Me.CCCVDschLabel.Location = New System.Drawing.Point(5, 197)
        Me.CCCVDschLabel.Name = "CCCVDschLabel"
        Me.CCCVDschLabel.Size = New System.Drawing.Size(230, 20)
        Me.CCCVDschLabel.Text = "CCCV Dsch"
        '
        'CCCVDschList
        '
        Me.CCCVDschList.Location = New System.Drawing.Point(250, 195)
        Me.CCCVDschList.Name = "CCCVDschList"
        Me.CCCVDschList.Size = New System.Drawing.Size(180, 21)
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(255, 437)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(236, 20)
        '
        'StartModeOUT
        '
        Me.StartModeOUT.Location = New System.Drawing.Point(255, 461)
        Me.StartModeOUT.Name = "StartModeOUT"
        Me.StartModeOUT.Size = New System.Drawing.Size(236, 20)
        Me.StartModeOUT.Text = "Start Mode"
        '
        'SuppressUseBananas
        '
        Me.SuppressUseBananas.Location = New System.Drawing.Point(5, 53)
        Me.SuppressUseBananas.Name = "SuppressUseBananas"
        Me.SuppressUseBananas.Size = New System.Drawing.Size(236, 20)
        Me.SuppressUseBananas.Text = "Suppress Use Bananas"
        Me.SuppressUseBananas.UseVisualStyleBackColor = True
        '
        'CellsSlaveNumBox
        '
        Me.CellsSlaveNumBox.Location = New System.Drawing.Point(5, 452)
        Me.CellsSlaveNumBox.Name = "CellsSlaveNumBox"
        Me.CellsSlaveNumBox.Size = New System.Drawing.Size(118, 21)
        Me.CellsSlaveNumBox.Items.AddRange(New Object() {"Auto Scroll All"})
        '
        'VROffsetOUT
        '
        Me.VROffsetOUT.Location = New System.Drawing.Point(5, 357)
        Me.VROffsetOUT.Name = "VROffsetOUT"
        Me.VROffsetOUT.Size = New System.Drawing.Size(236, 20)
        Me.VROffsetOUT.Text = "VR Offset"
        '
        'VROffsetLabel
        '
        Me.VROffsetLabel.Location = New System.Drawing.Point(5, 379)
        Me.VROffsetLabel.Name = "VROffsetLabel"
        Me.VROffsetLabel.Size = New System.Drawing.Size(236, 20)
        Me.VROffsetLabel.Text = "VR Offset"
        '
        'IRMPanel
        '
        Me.IRMPanel.Controls.Add(Me.mOhm8MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm8MLabel)
        Me.IRMPanel.Controls.Add(Me.mOhm7MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm7MLabel)
        Me.IRMPanel.Controls.Add(Me.mOhm6MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm6MLabel)
        Me.IRMPanel.Controls.Add(Me.mOhm5MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm5MLabel)
        Me.IRMPanel.Controls.Add(Me.mOhm4MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm4MLabel)
        Me.IRMPanel.Controls.Add(Me.mOhm3MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm3MLabel)
        Me.IRMPanel.Controls.Add(Me.mOhm2MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm2MLabel)
        Me.IRMPanel.Controls.Add(Me.mOhm1MOUT)
        Me.IRMPanel.Controls.Add(Me.mOhm1MLabel)
        Me.IRMPanel.Controls.Add(Me.VROffsetOUT)
        Me.IRMPanel.Controls.Add(Me.VROffsetLabel)
        Me.IRMPanel.Controls.Add(Me.VDropOUT)
        Me.IRMPanel.Controls.Add(Me.Label31)
        Me.IRMPanel.Location = New System.Drawing.Point(5, 5)
        Me.IRMPanel.Name = "IRMPanel"
        Me.IRMPanel.Size = New System.Drawing.Size(380, 440)
        Me.IRMPanel.AutoScroll = True
        Me.IRMPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'IRSPanel
        '
        Me.IRSPanel.Controls.Add(Me.mOhm8SLabel)
        Me.IRSPanel.Controls.Add(Me.mOhm1SLabel)
        Me.IRSPanel.Controls.Add(Me.mOhm1SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm8SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm2SLabel)
        Me.IRSPanel.Controls.Add(Me.mOhm2SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm7SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm3SLabel)
        Me.IRSPanel.Controls.Add(Me.mOhm7SLabel)
        Me.IRSPanel.Controls.Add(Me.mOhm3SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm6SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm4SLabel)
        Me.IRSPanel.Controls.Add(Me.mOhm6SLabel)
        Me.IRSPanel.Controls.Add(Me.mOhm4SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm5SOUT)
        Me.IRSPanel.Controls.Add(Me.mOhm5SLabel)
        Me.IRSPanel.Location = New System.Drawing.Point(390, 5)
        Me.IRSPanel.Name = "IRSPanel"
        Me.IRSPanel.Size = New System.Drawing.Size(380, 440)
        Me.IRSPanel.AutoScroll = True
        Me.IRSPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'IRSlaveNumBox
        '
        Me.IRSlaveNumBox.Location = New System.Drawing.Point(5, 452)
        Me.IRSlaveNumBox.Name = "IRSlaveNumBox"
        Me.IRSlaveNumBox.Size = New System.Drawing.Size(118, 21)
        Me.IRSlaveNumBox.Items.AddRange(New Object() {"Auto Scroll All"})
        '
        'mOhm8SLabel
        '
        Me.mOhm8SLabel.Location = New System.Drawing.Point(5, 7)
        Me.mOhm8SLabel.Name = "mOhm8SLabel"
        Me.mOhm8SLabel.Size = New System.Drawing.Size(118, 20)
        Me.mOhm8SLabel.Text = "m Ohm8 S"
        '
        'mOhm1SLabel
        '
        Me.mOhm1SLabel.Location = New System.Drawing.Point(5, 29)
        Me.mOhm1SLabel.Name = "mOhm1SLabel"
        Me.mOhm1SLabel.Size = New System.Drawing.Size(118, 20)
        Me.mOhm1SLabel.Text = "m Ohm1 S"
        '
        'mOhm1SOUT
        '
        Me.mOhm1SOUT.Location = New System.Drawing.Point(127, 27)
        Me.mOhm1SOUT.Name = "mOhm1SOUT"
        Me.mOhm1SOUT.Size = New System.Drawing.Size(118, 20)
        Me.mOhm1SOUT.Text = "m Ohm1 S"
        '
        'mOhm8SOUT
        '
        Me.mOhm8SOUT.Location = New System.Drawing.Point(127, 5)
        Me.mOhm8SOUT.Name = "mOhm8SOUT"
        Me.mOhm8SOUT.Size = New System.Drawing.Size(118, 20)
        Me.mOhm8SOUT.Text = "m Ohm8 S"
        '
        'mOhm2SLabel
        '
        Me.mOhm2SLabel.Location = New System.Drawing.Point(5, 51)
        Me.mOhm2SLabel.Name = "mOhm2SLabel"
        Me.mOhm2SLabel.Size = New System.Drawing.Size(118, 20)
        Me.mOhm2SLabel.Text = "m Ohm2 S"
        '
        'mOhm2SOUT
        '
        Me.mOhm2SOUT.Location = New System.Drawing.Point(127, 49)
        Me.mOhm2SOUT.Name = "mOhm2SOUT"
        Me.mOhm2SOUT.Size = New System.Drawing.Size(118, 20)
        Me.mOhm2SOUT.Text = "m Ohm2 S"
        '
        'mOhm7SOUT
        '
        Me.mOhm7SOUT.Location = New System.Drawing.Point(5, 71)
        Me.mOhm7SOUT.Name = "mOhm7SOUT"
        Me.mOhm7SOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm7SOUT.Text = "m Ohm7 S"
        '
        'mOhm3SLabel
        '
        Me.mOhm3SLabel.Location = New System.Drawing.Point(5, 95)
        Me.mOhm3SLabel.Name = "mOhm3SLabel"
        Me.mOhm3SLabel.Size = New System.Drawing.Size(118, 20)
        Me.mOhm3SLabel.Text = "m Ohm3 S"
        '
        'mOhm7SLabel
        '
        Me.mOhm7SLabel.Location = New System.Drawing.Point(5, 115)
        Me.mOhm7SLabel.Name = "mOhm7SLabel"
        Me.mOhm7SLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm7SLabel.Text = "m Ohm7 S"
        '
        'mOhm3SOUT
        '
        Me.mOhm3SOUT.Location = New System.Drawing.Point(127, 93)
        Me.mOhm3SOUT.Name = "mOhm3SOUT"
        Me.mOhm3SOUT.Size = New System.Drawing.Size(118, 20)
        Me.mOhm3SOUT.Text = "m Ohm3 S"
        '
        'mOhm6SOUT
        '
        Me.mOhm6SOUT.Location = New System.Drawing.Point(5, 137)
        Me.mOhm6SOUT.Name = "mOhm6SOUT"
        Me.mOhm6SOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm6SOUT.Text = "m Ohm6 S"
        '
        'PresetNumT26
        '
        Me.PresetNumT26.Location = New System.Drawing.Point(3, 2862)
        Me.PresetNumT26.Name = "PresetNumT26"
        Me.PresetNumT26.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT26.Text = "T26"
        '
        'PresetT26Break
        '
        Me.PresetT26Break.Location = New System.Drawing.Point(0, 2910)
        Me.PresetT26Break.Name = "PresetT26Break"
        Me.PresetT26Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT26Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT25NameL2
        '
        Me.PresetT25NameL2.Location = New System.Drawing.Point(38, 2828)
        Me.PresetT25NameL2.Name = "PresetT25NameL2"
        Me.PresetT25NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT24NameL2
        '
        Me.PresetT24NameL2.Location = New System.Drawing.Point(38, 2773)
        Me.PresetT24NameL2.Name = "PresetT24NameL2"
        Me.PresetT24NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT25ShowList
        '
        Me.PresetT25ShowList.Location = New System.Drawing.Point(172, 2805)
        Me.PresetT25ShowList.Name = "PresetT25ShowList"
        Me.PresetT25ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT25ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT24ShowList
        '
        Me.PresetT24ShowList.Location = New System.Drawing.Point(172, 2750)
        Me.PresetT24ShowList.Name = "PresetT24ShowList"
        Me.PresetT24ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT24ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT25NameL1
        '
        Me.PresetT25NameL1.Location = New System.Drawing.Point(38, 2805)
        Me.PresetT25NameL1.Name = "PresetT25NameL1"
        Me.PresetT25NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT24NameL1
        '
        Me.PresetT24NameL1.Location = New System.Drawing.Point(38, 2750)
        Me.PresetT24NameL1.Name = "PresetT24NameL1"
        Me.PresetT24NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT24Chem
        '
        Me.PresetT24Chem.Location = New System.Drawing.Point(172, 2774)
        Me.PresetT24Chem.Name = "PresetT24Chem"
        Me.PresetT24Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT25Chem
        '
        Me.PresetT25Chem.Location = New System.Drawing.Point(172, 2829)
        Me.PresetT25Chem.Name = "PresetT25Chem"
        Me.PresetT25Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT25
        '
        Me.PresetNumT25.Location = New System.Drawing.Point(3, 2807)
        Me.PresetNumT25.Name = "PresetNumT25"
        Me.PresetNumT25.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT25.Text = "T25"
        '
        'PresetNumT24
        '
        Me.PresetNumT24.Location = New System.Drawing.Point(3, 2752)
        Me.PresetNumT24.Name = "PresetNumT24"
        Me.PresetNumT24.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT24.Text = "T24"
        '
        'PresetT25Break
        '
        Me.PresetT25Break.Location = New System.Drawing.Point(0, 2855)
        Me.PresetT25Break.Name = "PresetT25Break"
        Me.PresetT25Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT25Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT24Break
        '
        Me.PresetT24Break.Location = New System.Drawing.Point(0, 2800)
        Me.PresetT24Break.Name = "PresetT24Break"
        Me.PresetT24Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT24Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT23NameL2
        '
        Me.PresetT23NameL2.Location = New System.Drawing.Point(38, 2718)
        Me.PresetT23NameL2.Name = "PresetT23NameL2"
        Me.PresetT23NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT23ShowList
        '
        Me.PresetT23ShowList.Location = New System.Drawing.Point(172, 2695)
        Me.PresetT23ShowList.Name = "PresetT23ShowList"
        Me.PresetT23ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT23ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT23NameL1
        '
        Me.PresetT23NameL1.Location = New System.Drawing.Point(38, 2695)
        Me.PresetT23NameL1.Name = "PresetT23NameL1"
        Me.PresetT23NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT23Chem
        '
        Me.PresetT23Chem.Location = New System.Drawing.Point(172, 2719)
        Me.PresetT23Chem.Name = "PresetT23Chem"
        Me.PresetT23Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT23
        '
        Me.PresetNumT23.Location = New System.Drawing.Point(3, 2697)
        Me.PresetNumT23.Name = "PresetNumT23"
        Me.PresetNumT23.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT23.Text = "T23"
        '
        'PresetT23Break
        '
        Me.PresetT23Break.Location = New System.Drawing.Point(0, 2745)
        Me.PresetT23Break.Name = "PresetT23Break"
        Me.PresetT23Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT23Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT22NameL2
        '
        Me.PresetT22NameL2.Location = New System.Drawing.Point(38, 2663)
        Me.PresetT22NameL2.Name = "PresetT22NameL2"
        Me.PresetT22NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT22ShowList
        '
        Me.PresetT22ShowList.Location = New System.Drawing.Point(172, 2640)
        Me.PresetT22ShowList.Name = "PresetT22ShowList"
        Me.PresetT22ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT22ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT22NameL1
        '
        Me.PresetT22NameL1.Location = New System.Drawing.Point(38, 2640)
        Me.PresetT22NameL1.Name = "PresetT22NameL1"
        Me.PresetT22NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT22Chem
        '
        Me.PresetT22Chem.Location = New System.Drawing.Point(172, 2664)
        Me.PresetT22Chem.Name = "PresetT22Chem"
        Me.PresetT22Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT22
        '
        Me.PresetNumT22.Location = New System.Drawing.Point(3, 2642)
        Me.PresetNumT22.Name = "PresetNumT22"
        Me.PresetNumT22.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT22.Text = "T22"
        '
        'PresetT22Break
        '
        Me.PresetT22Break.Location = New System.Drawing.Point(0, 2690)
        Me.PresetT22Break.Name = "PresetT22Break"
        Me.PresetT22Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT22Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT50NameL2
        '
        Me.PresetT50NameL2.Location = New System.Drawing.Point(38, 4203)
        Me.PresetT50NameL2.Name = "PresetT50NameL2"
        Me.PresetT50NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT49NameL2
        '
        Me.PresetT49NameL2.Location = New System.Drawing.Point(38, 4148)
        Me.PresetT49NameL2.Name = "PresetT49NameL2"
        Me.PresetT49NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT50ShowList
        '
        Me.PresetT50ShowList.Location = New System.Drawing.Point(172, 4180)
        Me.PresetT50ShowList.Name = "PresetT50ShowList"
        Me.PresetT50ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT50ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT49ShowList
        '
        Me.PresetT49ShowList.Location = New System.Drawing.Point(172, 4125)
        Me.PresetT49ShowList.Name = "PresetT49ShowList"
        Me.PresetT49ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT49ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT50NameL1
        '
        Me.PresetT50NameL1.Location = New System.Drawing.Point(38, 4180)
        Me.PresetT50NameL1.Name = "PresetT50NameL1"
        Me.PresetT50NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT49NameL1
        '
        Me.PresetT49NameL1.Location = New System.Drawing.Point(38, 4125)
        Me.PresetT49NameL1.Name = "PresetT49NameL1"
        Me.PresetT49NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT49Chem
        '
        Me.PresetT49Chem.Location = New System.Drawing.Point(172, 4149)
        Me.PresetT49Chem.Name = "PresetT49Chem"
        Me.PresetT49Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT50Chem
        '
        Me.PresetT50Chem.Location = New System.Drawing.Point(172, 4204)
        Me.PresetT50Chem.Name = "PresetT50Chem"
        Me.PresetT50Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT50
        '
        Me.PresetNumT50.Location = New System.Drawing.Point(3, 4182)
        Me.PresetNumT50.Name = "PresetNumT50"
        Me.PresetNumT50.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT50.Text = "T50"
        '
        'PresetNumT49
        '
        Me.PresetNumT49.Location = New System.Drawing.Point(3, 4127)
        Me.PresetNumT49.Name = "PresetNumT49"
        Me.PresetNumT49.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT49.Text = "T49"
        '
        'PresetT50Break
        '
        Me.PresetT50Break.Location = New System.Drawing.Point(0, 4230)
        Me.PresetT50Break.Name = "PresetT50Break"
        Me.PresetT50Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT50Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT49Break
        '
        Me.PresetT49Break.Location = New System.Drawing.Point(0, 4175)
        Me.PresetT49Break.Name = "PresetT49Break"
        Me.PresetT49Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT49Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT48NameL2
        '
        Me.PresetT48NameL2.Location = New System.Drawing.Point(38, 4093)
        Me.PresetT48NameL2.Name = "PresetT48NameL2"
        Me.PresetT48NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT48ShowList
        '
        Me.PresetT48ShowList.Location = New System.Drawing.Point(172, 4070)
        Me.PresetT48ShowList.Name = "PresetT48ShowList"
        Me.PresetT48ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT48ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT48NameL1
        '
        Me.PresetT48NameL1.Location = New System.Drawing.Point(38, 4070)
        Me.PresetT48NameL1.Name = "PresetT48NameL1"
        Me.PresetT48NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT48Chem
        '
        Me.PresetT48Chem.Location = New System.Drawing.Point(172, 4094)
        Me.PresetT48Chem.Name = "PresetT48Chem"
        Me.PresetT48Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT48
        '
        Me.PresetNumT48.Location = New System.Drawing.Point(3, 4072)
        Me.PresetNumT48.Name = "PresetNumT48"
        Me.PresetNumT48.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT48.Text = "T48"
        '
        'PresetT48Break
        '
        Me.PresetT48Break.Location = New System.Drawing.Point(0, 4120)
        Me.PresetT48Break.Name = "PresetT48Break"
        Me.PresetT48Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT48Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT47NameL2
        '
        Me.PresetT47NameL2.Location = New System.Drawing.Point(38, 4038)
        Me.PresetT47NameL2.Name = "PresetT47NameL2"
        Me.PresetT47NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT47ShowList
        '
        Me.PresetT47ShowList.Location = New System.Drawing.Point(172, 4015)
        Me.PresetT47ShowList.Name = "PresetT47ShowList"
        Me.PresetT47ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT47ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT47NameL1
        '
        Me.PresetT47NameL1.Location = New System.Drawing.Point(38, 4015)
        Me.PresetT47NameL1.Name = "PresetT47NameL1"
        Me.PresetT47NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT47Chem
        '
        Me.PresetT47Chem.Location = New System.Drawing.Point(172, 4039)
        Me.PresetT47Chem.Name = "PresetT47Chem"
        Me.PresetT47Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT47
        '
        Me.PresetNumT47.Location = New System.Drawing.Point(3, 4017)
        Me.PresetNumT47.Name = "PresetNumT47"
        Me.PresetNumT47.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT47.Text = "T47"
        '
        'PresetT47Break
        '
        Me.PresetT47Break.Location = New System.Drawing.Point(0, 4065)
        Me.PresetT47Break.Name = "PresetT47Break"
        Me.PresetT47Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT47Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT46NameL2
        '
        Me.PresetT46NameL2.Location = New System.Drawing.Point(38, 3983)
        Me.PresetT46NameL2.Name = "PresetT46NameL2"
        Me.PresetT46NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT46ShowList
        '
        Me.PresetT46ShowList.Location = New System.Drawing.Point(172, 3960)
        Me.PresetT46ShowList.Name = "PresetT46ShowList"
        Me.PresetT46ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT46ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT46NameL1
        '
        Me.PresetT46NameL1.Location = New System.Drawing.Point(38, 3960)
        Me.PresetT46NameL1.Name = "PresetT46NameL1"
        Me.PresetT46NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT46Chem
        '
        Me.PresetT46Chem.Location = New System.Drawing.Point(172, 3984)
        Me.PresetT46Chem.Name = "PresetT46Chem"
        Me.PresetT46Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT46
        '
        Me.PresetNumT46.Location = New System.Drawing.Point(3, 3962)
        Me.PresetNumT46.Name = "PresetNumT46"
        Me.PresetNumT46.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT46.Text = "T46"
        '
        'PresetT46Break
        '
        Me.PresetT46Break.Location = New System.Drawing.Point(0, 4010)
        Me.PresetT46Break.Name = "PresetT46Break"
        Me.PresetT46Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT46Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT45NameL2
        '
        Me.PresetT45NameL2.Location = New System.Drawing.Point(38, 3928)
        Me.PresetT45NameL2.Name = "PresetT45NameL2"
        Me.PresetT45NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT44NameL2
        '
        Me.PresetT44NameL2.Location = New System.Drawing.Point(38, 3873)
        Me.PresetT44NameL2.Name = "PresetT44NameL2"
        Me.PresetT44NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT45ShowList
        '
        Me.PresetT45ShowList.Location = New System.Drawing.Point(172, 3905)
        Me.PresetT45ShowList.Name = "PresetT45ShowList"
        Me.PresetT45ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT45ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT44ShowList
        '
        Me.PresetT44ShowList.Location = New System.Drawing.Point(172, 3850)
        Me.PresetT44ShowList.Name = "PresetT44ShowList"
        Me.PresetT44ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT44ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT45NameL1
        '
        Me.PresetT45NameL1.Location = New System.Drawing.Point(38, 3905)
        Me.PresetT45NameL1.Name = "PresetT45NameL1"
        Me.PresetT45NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT44NameL1
        '
        Me.PresetT44NameL1.Location = New System.Drawing.Point(38, 3850)
        Me.PresetT44NameL1.Name = "PresetT44NameL1"
        Me.PresetT44NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT44Chem
        '
        Me.PresetT44Chem.Location = New System.Drawing.Point(172, 3874)
        Me.PresetT44Chem.Name = "PresetT44Chem"
        Me.PresetT44Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT45Chem
        '
        Me.PresetT45Chem.Location = New System.Drawing.Point(172, 3929)
        Me.PresetT45Chem.Name = "PresetT45Chem"
        Me.PresetT45Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT45
        '
        Me.PresetNumT45.Location = New System.Drawing.Point(3, 3907)
        Me.PresetNumT45.Name = "PresetNumT45"
        Me.PresetNumT45.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT45.Text = "T45"
        '
        'PresetNumT44
        '
        Me.PresetNumT44.Location = New System.Drawing.Point(3, 3852)
        Me.PresetNumT44.Name = "PresetNumT44"
        Me.PresetNumT44.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT44.Text = "T44"
        '
        'PresetT45Break
        '
        Me.PresetT45Break.Location = New System.Drawing.Point(0, 3955)
        Me.PresetT45Break.Name = "PresetT45Break"
        Me.PresetT45Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT45Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT44Break
        '
        Me.PresetT44Break.Location = New System.Drawing.Point(0, 3900)
        Me.PresetT44Break.Name = "PresetT44Break"
        Me.PresetT44Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT44Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT43NameL2
        '
        Me.PresetT43NameL2.Location = New System.Drawing.Point(38, 3818)
        Me.PresetT43NameL2.Name = "PresetT43NameL2"
        Me.PresetT43NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT43ShowList
        '
        Me.PresetT43ShowList.Location = New System.Drawing.Point(172, 3795)
        Me.PresetT43ShowList.Name = "PresetT43ShowList"
        Me.PresetT43ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT43ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT43NameL1
        '
        Me.PresetT43NameL1.Location = New System.Drawing.Point(38, 3795)
        Me.PresetT43NameL1.Name = "PresetT43NameL1"
        Me.PresetT43NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT43Chem
        '
        Me.PresetT43Chem.Location = New System.Drawing.Point(172, 3819)
        Me.PresetT43Chem.Name = "PresetT43Chem"
        Me.PresetT43Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT43
        '
        Me.PresetNumT43.Location = New System.Drawing.Point(3, 3797)
        Me.PresetNumT43.Name = "PresetNumT43"
        Me.PresetNumT43.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT43.Text = "T43"
        '
        'PresetT43Break
        '
        Me.PresetT43Break.Location = New System.Drawing.Point(0, 3845)
        Me.PresetT43Break.Name = "PresetT43Break"
        Me.PresetT43Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT43Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT42NameL2
        '
        Me.PresetT42NameL2.Location = New System.Drawing.Point(38, 3763)
        Me.PresetT42NameL2.Name = "PresetT42NameL2"
        Me.PresetT42NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT42ShowList
        '
        Me.PresetT42ShowList.Location = New System.Drawing.Point(172, 3740)
        Me.PresetT42ShowList.Name = "PresetT42ShowList"
        Me.PresetT42ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT42ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT42NameL1
        '
        Me.PresetT42NameL1.Location = New System.Drawing.Point(38, 3740)
        Me.PresetT42NameL1.Name = "PresetT42NameL1"
        Me.PresetT42NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT42Chem
        '
        Me.PresetT42Chem.Location = New System.Drawing.Point(172, 3764)
        Me.PresetT42Chem.Name = "PresetT42Chem"
        Me.PresetT42Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT42
        '
        Me.PresetNumT42.Location = New System.Drawing.Point(3, 3742)
        Me.PresetNumT42.Name = "PresetNumT42"
        Me.PresetNumT42.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT42.Text = "T42"
        '
        'PresetT42Break
        '
        Me.PresetT42Break.Location = New System.Drawing.Point(0, 3790)
        Me.PresetT42Break.Name = "PresetT42Break"
        Me.PresetT42Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT42Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT41NameL2
        '
        Me.PresetT41NameL2.Location = New System.Drawing.Point(38, 3708)
        Me.PresetT41NameL2.Name = "PresetT41NameL2"
        Me.PresetT41NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT41ShowList
        '
        Me.PresetT41ShowList.Location = New System.Drawing.Point(172, 3685)
        Me.PresetT41ShowList.Name = "PresetT41ShowList"
        Me.PresetT41ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT41ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT41NameL1
        '
        Me.PresetT41NameL1.Location = New System.Drawing.Point(38, 3685)
        Me.PresetT41NameL1.Name = "PresetT41NameL1"
        Me.PresetT41NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT41Chem
        '
        Me.PresetT41Chem.Location = New System.Drawing.Point(172, 3709)
        Me.PresetT41Chem.Name = "PresetT41Chem"
        Me.PresetT41Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT41
        '
        Me.PresetNumT41.Location = New System.Drawing.Point(3, 3687)
        Me.PresetNumT41.Name = "PresetNumT41"
        Me.PresetNumT41.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT41.Text = "T41"
        '
        'PresetT41Break
        '
        Me.PresetT41Break.Location = New System.Drawing.Point(0, 3735)
        Me.PresetT41Break.Name = "PresetT41Break"
        Me.PresetT41Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT41Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT40NameL2
        '
        Me.PresetT40NameL2.Location = New System.Drawing.Point(38, 3653)
        Me.PresetT40NameL2.Name = "PresetT40NameL2"
        Me.PresetT40NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT39NameL2
        '
        Me.PresetT39NameL2.Location = New System.Drawing.Point(38, 3598)
        Me.PresetT39NameL2.Name = "PresetT39NameL2"
        Me.PresetT39NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT40ShowList
        '
        Me.PresetT40ShowList.Location = New System.Drawing.Point(172, 3630)
        Me.PresetT40ShowList.Name = "PresetT40ShowList"
        Me.PresetT40ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT40ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT39ShowList
        '
        Me.PresetT39ShowList.Location = New System.Drawing.Point(172, 3575)
        Me.PresetT39ShowList.Name = "PresetT39ShowList"
        Me.PresetT39ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT39ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'BPPWM8
        '
        Me.BPPWM8.Location = New System.Drawing.Point(255, 485)
        Me.BPPWM8.Name = "BPPWM8"
        Me.BPPWM8.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM8.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'BP56But
        '
        Me.BP56But.Location = New System.Drawing.Point(505, 5)
        Me.BP56But.Name = "BP56But"
        Me.BP56But.Size = New System.Drawing.Size(118, 23)
        Me.BP56But.Text = "BP56"
        Me.BP56But.UseVisualStyleBackColor = True
        '
        'BPPWM5
        '
        Me.BPPWM5.Location = New System.Drawing.Point(505, 29)
        Me.BPPWM5.Name = "BPPWM5"
        Me.BPPWM5.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM5.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'BPPWM6
        '
        Me.BPPWM6.Location = New System.Drawing.Point(505, 53)
        Me.BPPWM6.Name = "BPPWM6"
        Me.BPPWM6.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM6.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(505, 77)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(236, 20)
        '
        'BattNegOUT
        '
        Me.BattNegOUT.Location = New System.Drawing.Point(505, 101)
        Me.BattNegOUT.Name = "BattNegOUT"
        Me.BattNegOUT.Size = New System.Drawing.Size(236, 20)
        Me.BattNegOUT.Text = "Batt Neg"
        '
        'EndDischargeLabel
        '
        Me.EndDischargeLabel.Location = New System.Drawing.Point(5, 164)
        Me.EndDischargeLabel.Name = "EndDischargeLabel"
        Me.EndDischargeLabel.Size = New System.Drawing.Size(230, 20)
        Me.EndDischargeLabel.Text = "End Discharge"
        '
        'EndDischargeList
        '
        Me.EndDischargeList.Location = New System.Drawing.Point(250, 162)
        Me.EndDischargeList.Name = "EndDischargeList"
        Me.EndDischargeList.Size = New System.Drawing.Size(180, 21)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(505, 125)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(236, 20)
        '
        'CyclesMOUT
        '
        Me.CyclesMOUT.Location = New System.Drawing.Point(5, 313)
        Me.CyclesMOUT.Name = "CyclesMOUT"
        Me.CyclesMOUT.Size = New System.Drawing.Size(236, 20)
        Me.CyclesMOUT.Text = "Cycles M"
        '
        'CellDetectMinVLabel
        '
        Me.CellDetectMinVLabel.Location = New System.Drawing.Point(5, 32)
        Me.CellDetectMinVLabel.Name = "CellDetectMinVLabel"
        Me.CellDetectMinVLabel.Size = New System.Drawing.Size(230, 20)
        Me.CellDetectMinVLabel.Text = "Cell Detect Min V"
        '
        'CellDetectMinVList
        '
        Me.CellDetectMinVList.Location = New System.Drawing.Point(250, 30)
        Me.CellDetectMinVList.Name = "CellDetectMinVList"
        Me.CellDetectMinVList.Size = New System.Drawing.Size(180, 21)
        '
        'AutoDetectMaxVList
        '
        Me.AutoDetectMaxVList.Location = New System.Drawing.Point(250, 96)
        Me.AutoDetectMaxVList.Name = "AutoDetectMaxVList"
        Me.AutoDetectMaxVList.Size = New System.Drawing.Size(180, 21)
        '
        'AutoDetectMaxVLabel
        '
        Me.AutoDetectMaxVLabel.Location = New System.Drawing.Point(5, 98)
        Me.AutoDetectMaxVLabel.Name = "AutoDetectMaxVLabel"
        Me.AutoDetectMaxVLabel.Size = New System.Drawing.Size(230, 20)
        Me.AutoDetectMaxVLabel.Text = "Auto Detect Max V"
        '
        'SupplyCutOffList
        '
        Me.SupplyCutOffList.Location = New System.Drawing.Point(255, 197)
        Me.SupplyCutOffList.Name = "SupplyCutOffList"
        Me.SupplyCutOffList.Size = New System.Drawing.Size(118, 21)
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(505, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(236, 20)
        '
        'DSCHPWMBut
        '
        Me.DSCHPWMBut.Location = New System.Drawing.Point(505, 149)
        Me.DSCHPWMBut.Name = "DSCHPWMBut"
        Me.DSCHPWMBut.Size = New System.Drawing.Size(118, 23)
        Me.DSCHPWMBut.Text = "DSCHPWM"
        Me.DSCHPWMBut.UseVisualStyleBackColor = True
        '
        'ManualDSCHPWM
        '
        Me.ManualDSCHPWM.Location = New System.Drawing.Point(505, 173)
        Me.ManualDSCHPWM.Name = "ManualDSCHPWM"
        Me.ManualDSCHPWM.Size = New System.Drawing.Size(80, 20)
        Me.ManualDSCHPWM.Maximum = New Decimal(New Integer() {1023, 0, 0, 0})
        '
        'Inc5mALabel
        '
        Me.Inc5mALabel.Location = New System.Drawing.Point(5, 296)
        Me.Inc5mALabel.Name = "Inc5mALabel"
        Me.Inc5mALabel.Size = New System.Drawing.Size(230, 20)
        Me.Inc5mALabel.Text = "Inc5m A"
        '
        'Inc5mAList
        '
        Me.Inc5mAList.Location = New System.Drawing.Point(250, 294)
        Me.Inc5mAList.Name = "Inc5mAList"
        Me.Inc5mAList.Size = New System.Drawing.Size(180, 21)
        '
        'CoolDownLabel
        '
        Me.CoolDownLabel.Location = New System.Drawing.Point(5, 296)
        Me.CoolDownLabel.Name = "CoolDownLabel"
        Me.CoolDownLabel.Size = New System.Drawing.Size(230, 20)
        Me.CoolDownLabel.Text = "Cool Down"
        '
        'CoolDownList
        '
        Me.CoolDownList.Location = New System.Drawing.Point(250, 294)
        Me.CoolDownList.Name = "CoolDownList"
        Me.CoolDownList.Size = New System.Drawing.Size(180, 21)
        '
        'NodeChargingOUT
        '
        Me.NodeChargingOUT.Location = New System.Drawing.Point(505, 197)
        Me.NodeChargingOUT.Name = "NodeChargingOUT"
        Me.NodeChargingOUT.Size = New System.Drawing.Size(236, 20)
        Me.NodeChargingOUT.Text = "Node Charging"
        '
        'EuropeanDecimal
        '
        Me.EuropeanDecimal.Location = New System.Drawing.Point(5, 77)
        Me.EuropeanDecimal.Name = "EuropeanDecimal"
        Me.EuropeanDecimal.Size = New System.Drawing.Size(236, 20)
        Me.EuropeanDecimal.Text = "European Decimal"
        Me.EuropeanDecimal.UseVisualStyleBackColor = True
        '
        'CellDecimals
        '
        Me.CellDecimals.Location = New System.Drawing.Point(5, 101)
        Me.CellDecimals.Name = "CellDecimals"
        Me.CellDecimals.Size = New System.Drawing.Size(118, 21)
        Me.CellDecimals.Items.AddRange(New Object() {"00V", "000V"})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(236, 20)
        '
        'CellsMPanel
        '
        Me.CellsMPanel.Controls.Add(Me.CurrentMOUT)
        Me.CellsMPanel.Controls.Add(Me.PackSumMOUT)
        Me.CellsMPanel.Controls.Add(Me.SetAmpsMOUT)
        Me.CellsMPanel.Controls.Add(Me.Fuel1MOUT)
        Me.CellsMPanel.Controls.Add(Me.Fuel1MLabel)
        Me.CellsMPanel.Controls.Add(Me.Battery4MOUT)
        Me.CellsMPanel.Controls.Add(Me.Batt4MLabel)
        Me.CellsMPanel.Controls.Add(Me.Battery3MOUT)
        Me.CellsMPanel.Controls.Add(Me.Batt3MLabel)
        Me.CellsMPanel.Controls.Add(Me.Battery2MOUT)
        Me.CellsMPanel.Controls.Add(Me.Batt2MLabel)
        Me.CellsMPanel.Controls.Add(Me.CurrentMLabel)
        Me.CellsMPanel.Controls.Add(Me.Battery1MOUT)
        Me.CellsMPanel.Controls.Add(Me.Batt1MLabel)
        Me.CellsMPanel.Controls.Add(Me.CyclesMOUT)
        Me.CellsMPanel.Controls.Add(Me.BypassMHeader)
        Me.CellsMPanel.Controls.Add(Me.VoltsMHeader)
        Me.CellsMPanel.Controls.Add(Me.DschPWMOUT)
        Me.CellsMPanel.Controls.Add(Me.Batt8MLabel)
        Me.CellsMPanel.Controls.Add(Me.Batt7MLabel)
        Me.CellsMPanel.Controls.Add(Me.Battery6MOUT)
        Me.CellsMPanel.Controls.Add(Me.Batt6MLabel)
        Me.CellsMPanel.Controls.Add(Me.Battery5MOUT)
        Me.CellsMPanel.Controls.Add(Me.Batt5MLabel)
        Me.CellsMPanel.Controls.Add(Me.Battery8MOUT)
        Me.CellsMPanel.Controls.Add(Me.Battery7MOUT)
        Me.CellsMPanel.Controls.Add(Me.PWMOUT)
        Me.CellsMPanel.Location = New System.Drawing.Point(5, 5)
        Me.CellsMPanel.Name = "CellsMPanel"
        Me.CellsMPanel.Size = New System.Drawing.Size(380, 440)
        Me.CellsMPanel.AutoScroll = True
        Me.CellsMPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PowerStatusMOUT
        '
        Me.PowerStatusMOUT.Location = New System.Drawing.Point(5, 137)
        Me.PowerStatusMOUT.Name = "PowerStatusMOUT"
        Me.PowerStatusMOUT.Size = New System.Drawing.Size(236, 20)
        Me.PowerStatusMOUT.Text = "Power Status M"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(505, 221)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(236, 20)
        '
        'EndBut
        '
        Me.EndBut.Location = New System.Drawing.Point(505, 245)
        Me.EndBut.Name = "EndBut"
        Me.EndBut.Size = New System.Drawing.Size(118, 23)
        Me.EndBut.Text = "End"
        Me.EndBut.UseVisualStyleBackColor = True
        '
        'QuietCharging
        '
        Me.QuietCharging.Location = New System.Drawing.Point(5, 149)
        Me.QuietCharging.Name = "QuietCharging"
        Me.QuietCharging.Size = New System.Drawing.Size(236, 20)
        Me.QuietCharging.Text = "Quiet Charging"
        Me.QuietCharging.UseVisualStyleBackColor = True
        '
        'MeasuredDutyOUT
        '
        Me.MeasuredDutyOUT.Location = New System.Drawing.Point(505, 269)
        Me.MeasuredDutyOUT.Name = "MeasuredDutyOUT"
        Me.MeasuredDutyOUT.Size = New System.Drawing.Size(236, 20)
        Me.MeasuredDutyOUT.Text = "Measured Duty"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(505, 293)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(236, 20)
        '
        'Debug316OUT
        '
        Me.Debug316OUT.Location = New System.Drawing.Point(505, 317)
        Me.Debug316OUT.Name = "Debug316OUT"
        Me.Debug316OUT.Size = New System.Drawing.Size(236, 20)
        Me.Debug316OUT.Text = "Debug316"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(505, 341)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(236, 20)
        '
        'Debug216OUT
        '
        Me.Debug216OUT.Location = New System.Drawing.Point(505, 365)
        Me.Debug216OUT.Name = "Debug216OUT"
        Me.Debug216OUT.Size = New System.Drawing.Size(236, 20)
        Me.Debug216OUT.Text = "Debug216"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(505, 389)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(236, 20)
        '
        'TabWeb
        '
        Me.TabWeb.Controls.Add(Me.UploadGraph)
        Me.TabWeb.Controls.Add(Me.SaveWebBut)
        Me.TabWeb.Controls.Add(Me.DownloadInstruction)
        Me.TabWeb.Controls.Add(Me.WebFilter)
        Me.TabWeb.Controls.Add(Me.TreeViewWeb)
        Me.TabWeb.Controls.Add(Me.DataGridWeb)
        Me.TabWeb.Controls.Add(Me.DownloadPresetsBut)
        Me.TabWeb.Name = "TabWeb"
        Me.TabWeb.AutoScroll = True
        Me.TabWeb.Padding = New System.Windows.Forms.Padding(3)
        Me.TabWeb.TabIndex = 8
        Me.TabWeb.Text = "Web"
        Me.TabWeb.UseVisualStyleBackColor = True
        '
        'DataGridWeb
        '
        Me.DataGridWeb.AllowUserToAddRows = False
        Me.DataGridWeb.AutoGenerateColumns = False
        Me.DataGridWeb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CRC32DataGridViewTextBoxColumn, Me.DateTimeDataGridViewTextBoxColumn, Me.UserNameDataGridViewTextBoxColumn, Me.DescriptionDataGridViewTextBoxColumn, Me.BrandNameDataGridViewTextBoxColumn, Me.ManufacturerLinkDataGridViewTextBoxColumn, Me.DistributorLinkDataGridViewTextBoxColumn, Me.CostPerCellDataGridViewTextBoxColumn, Me.WhPerCellDataGridViewTextBoxColumn, Me.CostPerWhDataGridViewTextBoxColumn, Me.ChemistryDataGridViewTextBoxColumn, Me.TestedByDataGridViewTextBoxColumn, Me.HasGraphDataGridViewCheckBoxColumn1, Me.HasPresetDataGridViewCheckBoxColumn, Me.CustomFuelDataGridViewCheckBoxColumn, Me.LCD1DataGridViewTextBoxColumn, Me.LCD2DataGridViewTextBoxColumn, Me.PresetVerDataGridViewTextBoxColumn, Me.ChargerDataGridViewTextBoxColumn, Me.CopyCNTDataGridViewTextBoxColumn, Me.PresetDataDataGridViewImageColumn, Me.RatedCapacityDataGridViewTextBoxColumn, Me.TempTestedDataGridViewTextBoxColumn, Me.ChargeCRateDataGridViewTextBoxColumn, Me.ChgMinutesDataGridViewTextBoxColumn, Me.DschCRateDataGridViewTextBoxColumn, Me.DschAhOUTDataGridViewTextBoxColumn, Me.ChgVoltsDataGridViewTextBoxColumn, Me.DschVoltsDataGridViewTextBoxColumn, Me.AvgDschVoltsDataGridViewTextBoxColumn, Me.Cyc80DataGridViewTextBoxColumn, Me.CyclesTestedDataGridViewTextBoxColumn, Me.InternalResDataGridViewTextBoxColumn})
        Me.DataGridWeb.DataSource = Me.WebPresetsBindingSource
        Me.DataGridWeb.Location = New System.Drawing.Point(190, 5)
        Me.DataGridWeb.Name = "DataGridWeb"
        Me.DataGridWeb.Size = New System.Drawing.Size(581, 440)
        '
        'TabData
        '
        Me.TabData.Controls.Add(Me.DataGridView1)
        Me.TabData.Controls.Add(Me.DataFilter)
        Me.TabData.Name = "TabData"
        Me.TabData.AutoScroll = True
        Me.TabData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabData.TabIndex = 9
        Me.TabData.Text = "Data"
        Me.TabData.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateTimeDataGridViewTextBoxColumn1, Me.SlaveNumDataGridViewTextBoxColumn, Me.CycleDataGridViewTextBoxColumn, Me.ModeDataGridViewTextBoxColumn, Me.SupplyVoltsDataGridViewTextBoxColumn, Me.LSupplyVoltsDataGridViewTextBoxColumn, Me.SupplyAmpsDataGridViewTextBoxColumn, Me.PWMDataGridViewTextBoxColumn, Me.SecTimerDataGridViewTextBoxColumn, Me.AvgCellVoltsDataGridViewTextBoxColumn, Me.MaxCellVoltsDataGridViewTextBoxColumn, Me.AvgIRDataGridViewTextBoxColumn, Me.FallBackVoltsDataGridViewTextBoxColumn, Me.CVStartedDataGridViewCheckBoxColumn, Me.SlowAmpsDataGridViewTextBoxColumn, Me.AvgAmpsDataGridViewTextBoxColumn, Me.FastAmpsDataGridViewTextBoxColumn, Me.SetAmpsDataGridViewTextBoxColumn, Me.AhrINDataGridViewTextBoxColumn, Me.AhrOUTDataGridViewTextBoxColumn, Me.PackVoltsDataGridViewTextBoxColumn, Me.AvgPackVoltsDataGridViewTextBoxColumn, Me.Fuel1DataGridViewTextBoxColumn, Me.SumErrorDataGridViewTextBoxColumn, Me.Cell1VoltsDataGridViewTextBoxColumn, Me.Cell2VoltsDataGridViewTextBoxColumn, Me.Cell3VoltsDataGridViewTextBoxColumn, Me.Cell4VoltsDataGridViewTextBoxColumn, Me.Cell5VoltsDataGridViewTextBoxColumn, Me.Cell6VoltsDataGridViewTextBoxColumn, Me.Cell7VoltsDataGridViewTextBoxColumn, Me.Cell8VoltsDataGridViewTextBoxColumn, Me.Cell9VoltsDataGridViewTextBoxColumn, Me.Cell10VoltsDataGridViewTextBoxColumn, Me.Cell11VoltsDataGridViewTextBoxColumn, Me.Cell12VoltsDataGridViewTextBoxColumn, Me.Cell13VoltsDataGridViewTextBoxColumn, Me.Cell14VoltsDataGridViewTextBoxColumn, Me.Cell15VoltsDataGridViewTextBoxColumn, Me.Cell16VoltsDataGridViewTextBoxColumn, Me.Cell1IRDataGridViewTextBoxColumn, Me.Cell2IRDataGridViewTextBoxColumn, Me.Cell3IRDataGridViewTextBoxColumn, Me.Cell4IRDataGridViewTextBoxColumn, Me.Cell5IRDataGridViewTextBoxColumn, Me.Cell6IRDataGridViewTextBoxColumn, Me.Cell7IRDataGridViewTextBoxColumn, Me.Cell8IRDataGridViewTextBoxColumn, Me.Cell9IRDataGridViewTextBoxColumn, Me.Cell10IRDataGridViewTextBoxColumn, Me.Cell11IRDataGridViewTextBoxColumn, Me.Cell12IRDataGridViewTextBoxColumn, Me.Cell13IRDataGridViewTextBoxColumn, Me.Cell14IRDataGridViewTextBoxColumn, Me.Cell15IRDataGridViewTextBoxColumn, Me.Cell16IRDataGridViewTextBoxColumn, Me.BP1PWMDataGridViewTextBoxColumn, Me.BP2PWMDataGridViewTextBoxColumn, Me.BP3PWMDataGridViewTextBoxColumn, Me.BP4PWMDataGridViewTextBoxColumn, Me.BP5PWMDataGridViewTextBoxColumn, Me.BP6PWMDataGridViewTextBoxColumn, Me.BP7PWMDataGridViewTextBoxColumn, Me.BP8PWMDataGridViewTextBoxColumn, Me.BP9PWMDataGridViewTextBoxColumn, Me.BP10PWMDataGridViewTextBoxColumn, Me.BP11PWMDataGridViewTextBoxColumn, Me.BP12PWMDataGridViewTextBoxColumn, Me.BP13PWMDataGridViewTextBoxColumn, Me.BP14PWMDataGridViewTextBoxColumn, Me.BP15PWMDataGridViewTextBoxColumn, Me.BP16PWMDataGridViewTextBoxColumn, Me.Debug1DataGridViewTextBoxColumn, Me.Debug2DataGridViewTextBoxColumn, Me.Debug3DataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.DataBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(5, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(766, 440)
        '
        'TabErrorLog
        '
        Me.TabErrorLog.Controls.Add(Me.DataGridErrors)
        Me.TabErrorLog.Controls.Add(Me.DownloadErrorsBut)
        Me.TabErrorLog.Controls.Add(Me.ErrorLogFilter)
        Me.TabErrorLog.Controls.Add(Me.SaveErrorBut)
        Me.TabErrorLog.Controls.Add(Me.CountErrorBut)
        Me.TabErrorLog.Name = "TabErrorLog"
        Me.TabErrorLog.AutoScroll = True
        Me.TabErrorLog.Padding = New System.Windows.Forms.Padding(3)
        Me.TabErrorLog.TabIndex = 11
        Me.TabErrorLog.Text = "Error Log"
        Me.TabErrorLog.UseVisualStyleBackColor = True
        '
        'DataGridErrors
        '
        Me.DataGridErrors.AllowUserToAddRows = False
        Me.DataGridErrors.AutoGenerateColumns = False
        Me.DataGridErrors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PresetDataGridViewTextBoxColumn, Me.LCDDataGridViewTextBoxColumn, Me.DeleteDataGridViewCheckBoxColumn1, Me.DateTimeDataGridViewTextBoxColumn2, Me.FirmwareDataGridViewTextBoxColumn, Me.ErrorTextDataGridViewTextBoxColumn, Me.CommentsDataGridViewTextBoxColumn, Me.ResolutionDataGridViewTextBoxColumn, Me.PossibleCauseDataGridViewTextBoxColumn, Me.SerialNumberDataGridViewTextBoxColumn, Me.UserNameDataGridViewTextBoxColumn1, Me.BrandNameDataGridViewTextBoxColumn1, Me.ChemDataGridViewTextBoxColumn, Me.RunningDataGridViewCheckBoxColumn, Me.HasGraphDataGridViewCheckBoxColumn, Me.IgnoreErrorDataGridViewCheckBoxColumn, Me.ModeDataGridViewTextBoxColumn1, Me.PresetNumDataGridViewTextBoxColumn, Me.ErrorNumDataGridViewTextBoxColumn, Me.IDNumDataGridViewTextBoxColumn, Me.ErrorCNTDataGridViewTextBoxColumn, Me.SaveCNTDataGridViewTextBoxColumn, Me.ContactInfoDataGridViewTextBoxColumn})
        Me.DataGridErrors.DataSource = Me.ErrorLogBindingSource
        Me.DataGridErrors.Location = New System.Drawing.Point(5, 5)
        Me.DataGridErrors.Name = "DataGridErrors"
        Me.DataGridErrors.Size = New System.Drawing.Size(766, 440)
        '
        'DownloadErrorsBut
        '
        Me.DownloadErrorsBut.Location = New System.Drawing.Point(575, 452)
        Me.DownloadErrorsBut.Name = "DownloadErrorsBut"
        Me.DownloadErrorsBut.Size = New System.Drawing.Size(180, 23)
        Me.DownloadErrorsBut.Text = "Download Errors"
        Me.DownloadErrorsBut.UseVisualStyleBackColor = True
        '
        'ErrorLogBindingSource
        '
        Me.ErrorLogBindingSource.DataMember = "ErrorLog"
        Me.ErrorLogBindingSource.DataSource = Me.DataSetLog
        '
        'DataSetLog
        '
        Me.DataSetLog.DataSetName = "DataSetLog"
        '
        'ErrorLogFilter
        '
        Me.ErrorLogFilter.Location = New System.Drawing.Point(5, 452)
        Me.ErrorLogFilter.Name = "ErrorLogFilter"
        Me.ErrorLogFilter.Size = New System.Drawing.Size(180, 23)
        Me.ErrorLogFilter.Items.AddRange(New Object() {"Filter Error Log", "Last 7 Days", "Last 30 Days", "Latest Revision"})
        '
        'ColdWeatherVoltsLabel
        '
        Me.ColdWeatherVoltsLabel.Location = New System.Drawing.Point(5, 494)
        Me.ColdWeatherVoltsLabel.Name = "ColdWeatherVoltsLabel"
        Me.ColdWeatherVoltsLabel.Size = New System.Drawing.Size(230, 20)
        Me.ColdWeatherVoltsLabel.Text = "Cold Weather Volts"
        '
        'ColdWeatherVoltsList
        '
        Me.ColdWeatherVoltsList.Location = New System.Drawing.Point(250, 492)
        Me.ColdWeatherVoltsList.Name = "ColdWeatherVoltsList"
        Me.ColdWeatherVoltsList.Size = New System.Drawing.Size(180, 21)
        '
        'PresetsChangedOUT
        '
        Me.PresetsChangedOUT.Location = New System.Drawing.Point(670, 613)
        Me.PresetsChangedOUT.Name = "PresetsChangedOUT"
        Me.PresetsChangedOUT.Size = New System.Drawing.Size(110, 20)
        '
        'UnbalAutoCellLimitList
        '
        Me.UnbalAutoCellLimitList.Location = New System.Drawing.Point(250, 393)
        Me.UnbalAutoCellLimitList.Name = "UnbalAutoCellLimitList"
        Me.UnbalAutoCellLimitList.Size = New System.Drawing.Size(180, 21)
        '
        'UnbalAutoCellLimitLabel
        '
        Me.UnbalAutoCellLimitLabel.Location = New System.Drawing.Point(5, 395)
        Me.UnbalAutoCellLimitLabel.Name = "UnbalAutoCellLimitLabel"
        Me.UnbalAutoCellLimitLabel.Size = New System.Drawing.Size(230, 20)
        Me.UnbalAutoCellLimitLabel.Text = "Unbal Auto Cell Limit"
        '
        'Add8mVList
        '
        Me.Add8mVList.Location = New System.Drawing.Point(250, 228)
        Me.Add8mVList.Name = "Add8mVList"
        Me.Add8mVList.Size = New System.Drawing.Size(180, 21)
        '
        'Add8mVLabel
        '
        Me.Add8mVLabel.Location = New System.Drawing.Point(5, 230)
        Me.Add8mVLabel.Name = "Add8mVLabel"
        Me.Add8mVLabel.Size = New System.Drawing.Size(230, 20)
        Me.Add8mVLabel.Text = "Add8m V"
        '
        'TabPCErrorLog
        '
        Me.TabPCErrorLog.Controls.Add(Me.DataGridPCErrors)
        Me.TabPCErrorLog.Controls.Add(Me.DownloadPCErrorsBut)
        Me.TabPCErrorLog.Name = "TabPCErrorLog"
        Me.TabPCErrorLog.AutoScroll = True
        Me.TabPCErrorLog.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPCErrorLog.TabIndex = 12
        Me.TabPCErrorLog.Text = "PC Error Log"
        Me.TabPCErrorLog.UseVisualStyleBackColor = True
        '
        'DataGridPCErrors
        '
        Me.DataGridPCErrors.AllowUserToAddRows = False
        Me.DataGridPCErrors.AutoGenerateColumns = False
        Me.DataGridPCErrors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDNumDataGridViewTextBoxColumn1, Me.DateTimeDataGridViewTextBoxColumn3, Me.IgnoreErrorDataGridViewCheckBoxColumn1, Me.FirmwareDataGridViewTextBoxColumn1, Me.PCVersionDataGridViewTextBoxColumn, Me.OSVersionDataGridViewTextBoxColumn, Me.CommentsDataGridViewTextBoxColumn1, Me.PossibleCauseDataGridViewTextBoxColumn1, Me.ResolutionDataGridViewTextBoxColumn1, Me.DeleteDataGridViewCheckBoxColumn2, Me.NoDataCNTDataGridViewTextBoxColumn, Me.ExceptionDataGridViewTextBoxColumn, Me.DataDataGridViewImageColumn})
        Me.DataGridPCErrors.DataSource = Me.PCErrorLogBindingSource
        Me.DataGridPCErrors.Location = New System.Drawing.Point(5, 5)
        Me.DataGridPCErrors.Name = "DataGridPCErrors"
        Me.DataGridPCErrors.Size = New System.Drawing.Size(766, 440)
        '
        'DownloadPCErrorsBut
        '
        Me.DownloadPCErrorsBut.Location = New System.Drawing.Point(5, 452)
        Me.DownloadPCErrorsBut.Name = "DownloadPCErrorsBut"
        Me.DownloadPCErrorsBut.Size = New System.Drawing.Size(180, 23)
        Me.DownloadPCErrorsBut.Text = "Download PC Errors"
        Me.DownloadPCErrorsBut.UseVisualStyleBackColor = True
        '
        'PCErrorLogBindingSource
        '
        Me.PCErrorLogBindingSource.DataMember = "PCErrorLog"
        Me.PCErrorLogBindingSource.DataSource = Me.DataSetLog
        '
        'DownloadPresetsBut
        '
        Me.DownloadPresetsBut.Location = New System.Drawing.Point(385, 452)
        Me.DownloadPresetsBut.Name = "DownloadPresetsBut"
        Me.DownloadPresetsBut.Size = New System.Drawing.Size(180, 23)
        Me.DownloadPresetsBut.Text = "Download Presets"
        Me.DownloadPresetsBut.UseVisualStyleBackColor = True
        '
        'SaveErrorBut
        '
        Me.SaveErrorBut.Location = New System.Drawing.Point(385, 452)
        Me.SaveErrorBut.Name = "SaveErrorBut"
        Me.SaveErrorBut.Size = New System.Drawing.Size(180, 23)
        Me.SaveErrorBut.Text = "Save Error"
        Me.SaveErrorBut.UseVisualStyleBackColor = True
        '
        'SelreDex
        '
        Me.SelreDex.Location = New System.Drawing.Point(505, 413)
        Me.SelreDex.Name = "SelreDex"
        Me.SelreDex.Size = New System.Drawing.Size(236, 20)
        Me.SelreDex.Text = "Selre Dex"
        Me.SelreDex.UseVisualStyleBackColor = True
        '
        'mOhm4SLabel
        '
        Me.mOhm4SLabel.Location = New System.Drawing.Point(5, 161)
        Me.mOhm4SLabel.Name = "mOhm4SLabel"
        Me.mOhm4SLabel.Size = New System.Drawing.Size(118, 20)
        Me.mOhm4SLabel.Text = "m Ohm4 S"
        '
        'mOhm6SLabel
        '
        Me.mOhm6SLabel.Location = New System.Drawing.Point(5, 181)
        Me.mOhm6SLabel.Name = "mOhm6SLabel"
        Me.mOhm6SLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm6SLabel.Text = "m Ohm6 S"
        '
        'mOhm4SOUT
        '
        Me.mOhm4SOUT.Location = New System.Drawing.Point(127, 159)
        Me.mOhm4SOUT.Name = "mOhm4SOUT"
        Me.mOhm4SOUT.Size = New System.Drawing.Size(118, 20)
        Me.mOhm4SOUT.Text = "m Ohm4 S"
        '
        'mOhm5SOUT
        '
        Me.mOhm5SOUT.Location = New System.Drawing.Point(5, 203)
        Me.mOhm5SOUT.Name = "mOhm5SOUT"
        Me.mOhm5SOUT.Size = New System.Drawing.Size(236, 20)
        Me.mOhm5SOUT.Text = "m Ohm5 S"
        '
        'mOhm5SLabel
        '
        Me.mOhm5SLabel.Location = New System.Drawing.Point(5, 225)
        Me.mOhm5SLabel.Name = "mOhm5SLabel"
        Me.mOhm5SLabel.Size = New System.Drawing.Size(236, 20)
        Me.mOhm5SLabel.Text = "m Ohm5 S"
        '
        'SupplySlaveNumBox
        '
        Me.SupplySlaveNumBox.Location = New System.Drawing.Point(5, 452)
        Me.SupplySlaveNumBox.Name = "SupplySlaveNumBox"
        Me.SupplySlaveNumBox.Size = New System.Drawing.Size(118, 21)
        Me.SupplySlaveNumBox.Items.AddRange(New Object() {"Auto Scroll All"})
        '
        'TechSlaveNumBox
        '
        Me.TechSlaveNumBox.Location = New System.Drawing.Point(505, 437)
        Me.TechSlaveNumBox.Name = "TechSlaveNumBox"
        Me.TechSlaveNumBox.Size = New System.Drawing.Size(118, 21)
        Me.TechSlaveNumBox.Items.AddRange(New Object() {"Auto Scroll All"})
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(505, 461)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(236, 20)
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(505, 485)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(236, 20)
        '
        'QuickStart
        '
        Me.QuickStart.Location = New System.Drawing.Point(5, 173)
        Me.QuickStart.Name = "QuickStart"
        Me.QuickStart.Size = New System.Drawing.Size(236, 20)
        Me.QuickStart.Text = "Quick Start"
        Me.QuickStart.UseVisualStyleBackColor = True
        '
        'CVBadPackLabel
        '
        Me.CVBadPackLabel.Location = New System.Drawing.Point(5, 230)
        Me.CVBadPackLabel.Name = "CVBadPackLabel"
        Me.CVBadPackLabel.Size = New System.Drawing.Size(230, 20)
        Me.CVBadPackLabel.Text = "CV Bad Pack"
        '
        'CVBadPackList
        '
        Me.CVBadPackList.Location = New System.Drawing.Point(250, 228)
        Me.CVBadPackList.Name = "CVBadPackList"
        Me.CVBadPackList.Size = New System.Drawing.Size(180, 21)
        '
        'GraphBindingSource
        '
        Me.GraphBindingSource.DataMember = "Data"
        Me.GraphBindingSource.DataSource = Me.DataSetChg
        '
        'ReadingNow
        '
        Me.ReadingNow.Location = New System.Drawing.Point(5, 3)
        Me.ReadingNow.Name = "ReadingNow"
        Me.ReadingNow.Size = New System.Drawing.Size(180, 20)
        '
        'DataFilter
        '
        Me.DataFilter.Location = New System.Drawing.Point(5, 452)
        Me.DataFilter.Name = "DataFilter"
        Me.DataFilter.Size = New System.Drawing.Size(180, 21)
        '
        'TabInfo
        '
        Me.TabInfo.Controls.Add(Me.DataGridView2)
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.AutoScroll = True
        Me.TabInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInfo.TabIndex = 10
        Me.TabInfo.Text = "Info"
        Me.TabInfo.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StartDateTimeDataGridViewTextBoxColumn, Me.SlaveNumDataGridViewTextBoxColumn1, Me.PresetLCDDataGridViewTextBoxColumn, Me.NotesDataGridViewTextBoxColumn, Me.SinglePackDataGridViewCheckBoxColumn, Me.UseNodesDataGridViewCheckBoxColumn, Me.UseFuelDataGridViewCheckBoxColumn, Me.GenerateFuelDataGridViewCheckBoxColumn, Me.ChemistryDataGridViewTextBoxColumn1, Me.ChgVoltsDataGridViewTextBoxColumn1, Me.DschVoltsDataGridViewTextBoxColumn1, Me.DschAhrDataGridViewTextBoxColumn, Me.ChgCDataGridViewTextBoxColumn, Me.DschCDataGridViewTextBoxColumn, Me.CellsDataGridViewTextBoxColumn, Me.PSLimitDataGridViewTextBoxColumn, Me.BananasConnectedDataGridViewCheckBoxColumn, Me.OptimizedFastChargeDataGridViewCheckBoxColumn, Me.CRC32DataGridViewTextBoxColumn1, Me.FirmwareDataGridViewTextBoxColumn2, Me.DataIntervalDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn2, Me.ChargeAhrCyc1DataGridViewTextBoxColumn, Me.DischargeAhrCyc1DataGridViewTextBoxColumn, Me.AvgChgVoltsCyc1DataGridViewTextBoxColumn, Me.AvgChgAmpsCyc1DataGridViewTextBoxColumn, Me.ManualAmpsCyc1DataGridViewCheckBoxColumn, Me.AvgDschAmpsCyc1DataGridViewTextBoxColumn, Me.AvgDschVoltsCyc1DataGridViewTextBoxColumn, Me.AvgIRCyc1DataGridViewTextBoxColumn, Me.ChgCCyc1DataGridViewTextBoxColumn, Me.DschCCyc1DataGridViewTextBoxColumn, Me.ChargeAhrCyc2DataGridViewTextBoxColumn, Me.DischargeAhrCyc2DataGridViewTextBoxColumn, Me.AvgChgVoltsCyc2DataGridViewTextBoxColumn, Me.AvgChgAmpsCyc2DataGridViewTextBoxColumn, Me.ManualAmpsCyc2DataGridViewCheckBoxColumn, Me.AvgDschAmpsCyc2DataGridViewTextBoxColumn, Me.AvgDschVoltsCyc2DataGridViewTextBoxColumn, Me.AvgIRCyc2DataGridViewTextBoxColumn, Me.ChgCCyc2DataGridViewTextBoxColumn, Me.ChgMinCyc2DataGridViewTextBoxColumn, Me.DschCCyc2DataGridViewTextBoxColumn, Me.ChargeAhrCycLDataGridViewTextBoxColumn, Me.DischargeAhrCycLDataGridViewTextBoxColumn, Me.AvgChgVoltsCycLDataGridViewTextBoxColumn, Me.AvgChgAmpsCycLDataGridViewTextBoxColumn, Me.ManualAmpsCycLDataGridViewCheckBoxColumn, Me.AvgDschAmpsCycLDataGridViewTextBoxColumn, Me.AvgDschVoltsCycLDataGridViewTextBoxColumn, Me.AvgIRCycLDataGridViewTextBoxColumn, Me.ChgCCycLDataGridViewTextBoxColumn, Me.DschCCycLDataGridViewTextBoxColumn, Me.CycLastDataGridViewTextBoxColumn, Me.DischargeAhrCycMDataGridViewTextBoxColumn, Me.CycMaxDataGridViewTextBoxColumn, Me.CyclesDecreasedDataGridViewTextBoxColumn, Me.PercentRemainingDataGridViewTextBoxColumn, Me.AhrPerCycleDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn3, Me.RowsCalculatedDataGridViewTextBoxColumn, Me.CalculatedErrorDataGridViewTextBoxColumn, Me.PersetVerDataGridViewTextBoxColumn, Me.LCD1DataGridViewTextBoxColumn1, Me.LCD2DataGridViewTextBoxColumn1, Me.RatedCapacityDataGridViewTextBoxColumn1, Me.CustomFuelDataGridViewCheckBoxColumn1, Me.PresetDataDataGridViewImageColumn1})
        Me.DataGridView2.DataSource = Me.InfoBindingSource
        Me.DataGridView2.Location = New System.Drawing.Point(5, 5)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(766, 520)
        '
        'InfoBindingSource
        '
        Me.InfoBindingSource.DataMember = "Info"
        Me.InfoBindingSource.DataSource = Me.DataSetChg
        '
        'IRExpOUT
        '
        Me.IRExpOUT.Location = New System.Drawing.Point(330, 454)
        Me.IRExpOUT.Name = "IRExpOUT"
        Me.IRExpOUT.Size = New System.Drawing.Size(118, 20)
        Me.IRExpOUT.Text = "IR Exp"
        '
        'CellsExpOUT
        '
        Me.CellsExpOUT.Location = New System.Drawing.Point(330, 454)
        Me.CellsExpOUT.Name = "CellsExpOUT"
        Me.CellsExpOUT.Size = New System.Drawing.Size(118, 20)
        Me.CellsExpOUT.Text = "Cells Exp"
        '
        'SupplyExpOUT
        '
        Me.SupplyExpOUT.Location = New System.Drawing.Point(330, 454)
        Me.SupplyExpOUT.Name = "SupplyExpOUT"
        Me.SupplyExpOUT.Size = New System.Drawing.Size(118, 20)
        Me.SupplyExpOUT.Text = "Supply Exp"
        '
        'NodataCntOUT
        '
        Me.NodataCntOUT.Location = New System.Drawing.Point(755, 5)
        Me.NodataCntOUT.Name = "NodataCntOUT"
        Me.NodataCntOUT.Size = New System.Drawing.Size(236, 20)
        Me.NodataCntOUT.Text = "Nodata Cnt"
        '
        'BadFramesCRCOUT
        '
        Me.BadFramesCRCOUT.Location = New System.Drawing.Point(755, 29)
        Me.BadFramesCRCOUT.Name = "BadFramesCRCOUT"
        Me.BadFramesCRCOUT.Size = New System.Drawing.Size(236, 20)
        Me.BadFramesCRCOUT.Text = "Bad Frames CRC"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(755, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(236, 20)
        '
        'HelpOptions
        '
        Me.HelpOptions.Location = New System.Drawing.Point(5, 452)
        Me.HelpOptions.Name = "HelpOptions"
        Me.HelpOptions.Size = New System.Drawing.Size(118, 23)
        Me.HelpOptions.Text = "Help Options"
        Me.HelpOptions.UseVisualStyleBackColor = True
        '
        'HelpFirmware
        '
        Me.HelpFirmware.Location = New System.Drawing.Point(320, 63)
        Me.HelpFirmware.Name = "HelpFirmware"
        Me.HelpFirmware.Size = New System.Drawing.Size(130, 23)
        Me.HelpFirmware.Text = "Help Firmware"
        Me.HelpFirmware.UseVisualStyleBackColor = True
        '
        'HelpSupply
        '
        Me.HelpSupply.Location = New System.Drawing.Point(200, 452)
        Me.HelpSupply.Name = "HelpSupply"
        Me.HelpSupply.Size = New System.Drawing.Size(118, 23)
        Me.HelpSupply.Text = "Help Supply"
        Me.HelpSupply.UseVisualStyleBackColor = True
        '
        'HelpPresets
        '
        Me.HelpPresets.Location = New System.Drawing.Point(5, 480)
        Me.HelpPresets.Name = "HelpPresets"
        Me.HelpPresets.Size = New System.Drawing.Size(118, 23)
        Me.HelpPresets.Text = "Help Presets"
        Me.HelpPresets.UseVisualStyleBackColor = True
        '
        'HelpIR
        '
        Me.HelpIR.Location = New System.Drawing.Point(200, 452)
        Me.HelpIR.Name = "HelpIR"
        Me.HelpIR.Size = New System.Drawing.Size(118, 23)
        Me.HelpIR.Text = "Help IR"
        Me.HelpIR.UseVisualStyleBackColor = True
        '
        'HelpCells
        '
        Me.HelpCells.Location = New System.Drawing.Point(200, 452)
        Me.HelpCells.Name = "HelpCells"
        Me.HelpCells.Size = New System.Drawing.Size(118, 23)
        Me.HelpCells.Text = "Help Cells"
        Me.HelpCells.UseVisualStyleBackColor = True
        '
        'HelpErrors
        '
        Me.HelpErrors.Location = New System.Drawing.Point(5, 452)
        Me.HelpErrors.Name = "HelpErrors"
        Me.HelpErrors.Size = New System.Drawing.Size(118, 23)
        Me.HelpErrors.Text = "Help Errors"
        Me.HelpErrors.UseVisualStyleBackColor = True
        '
        'TotalCLimitOUT
        '
        Me.TotalCLimitOUT.Location = New System.Drawing.Point(505, 29)
        Me.TotalCLimitOUT.Name = "TotalCLimitOUT"
        Me.TotalCLimitOUT.Size = New System.Drawing.Size(236, 20)
        Me.TotalCLimitOUT.Text = "Total C Limit"
        '
        'TotalRegenMaxAmpsOUT
        '
        Me.TotalRegenMaxAmpsOUT.Location = New System.Drawing.Point(505, 53)
        Me.TotalRegenMaxAmpsOUT.Name = "TotalRegenMaxAmpsOUT"
        Me.TotalRegenMaxAmpsOUT.Size = New System.Drawing.Size(236, 20)
        Me.TotalRegenMaxAmpsOUT.Text = "Total Regen Max Amps"
        '
        'TotalBatteryCLimitOUT
        '
        Me.TotalBatteryCLimitOUT.Location = New System.Drawing.Point(505, 77)
        Me.TotalBatteryCLimitOUT.Name = "TotalBatteryCLimitOUT"
        Me.TotalBatteryCLimitOUT.Size = New System.Drawing.Size(236, 20)
        Me.TotalBatteryCLimitOUT.Text = "Total Battery C Limit"
        '
        'ProductionReady2
        '
        Me.ProductionReady2.Location = New System.Drawing.Point(460, 80)
        Me.ProductionReady2.Name = "ProductionReady2"
        Me.ProductionReady2.Size = New System.Drawing.Size(150, 20)
        Me.ProductionReady2.Visible = False
        '
        'PresetT2NameL1
        '
        Me.PresetT2NameL1.Location = New System.Drawing.Point(38, 1540)
        Me.PresetT2NameL1.Name = "PresetT2NameL1"
        Me.PresetT2NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNumT1
        '
        Me.PresetNumT1.Location = New System.Drawing.Point(3, 1487)
        Me.PresetNumT1.Name = "PresetNumT1"
        Me.PresetNumT1.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT1.Text = "T1"
        '
        'PresetT1NameL1
        '
        Me.PresetT1NameL1.Location = New System.Drawing.Point(38, 1485)
        Me.PresetT1NameL1.Name = "PresetT1NameL1"
        Me.PresetT1NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum25
        '
        Me.PresetNum25.Location = New System.Drawing.Point(3, 1322)
        Me.PresetNum25.Name = "PresetNum25"
        Me.PresetNum25.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum25.Text = "25"
        '
        'Preset25NameL1
        '
        Me.Preset25NameL1.Location = New System.Drawing.Point(38, 1320)
        Me.Preset25NameL1.Name = "Preset25NameL1"
        Me.Preset25NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum24
        '
        Me.PresetNum24.Location = New System.Drawing.Point(3, 1267)
        Me.PresetNum24.Name = "PresetNum24"
        Me.PresetNum24.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum24.Text = "24"
        '
        'Preset24NameL1
        '
        Me.Preset24NameL1.Location = New System.Drawing.Point(38, 1265)
        Me.Preset24NameL1.Name = "Preset24NameL1"
        Me.Preset24NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum23
        '
        Me.PresetNum23.Location = New System.Drawing.Point(3, 1212)
        Me.PresetNum23.Name = "PresetNum23"
        Me.PresetNum23.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum23.Text = "23"
        '
        'Preset23NameL1
        '
        Me.Preset23NameL1.Location = New System.Drawing.Point(38, 1210)
        Me.Preset23NameL1.Name = "Preset23NameL1"
        Me.Preset23NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum22
        '
        Me.PresetNum22.Location = New System.Drawing.Point(3, 1157)
        Me.PresetNum22.Name = "PresetNum22"
        Me.PresetNum22.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum22.Text = "22"
        '
        'Preset22NameL1
        '
        Me.Preset22NameL1.Location = New System.Drawing.Point(38, 1155)
        Me.Preset22NameL1.Name = "Preset22NameL1"
        Me.Preset22NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum21
        '
        Me.PresetNum21.Location = New System.Drawing.Point(3, 1102)
        Me.PresetNum21.Name = "PresetNum21"
        Me.PresetNum21.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum21.Text = "21"
        '
        'Preset21NameL1
        '
        Me.Preset21NameL1.Location = New System.Drawing.Point(38, 1100)
        Me.Preset21NameL1.Name = "Preset21NameL1"
        Me.Preset21NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum20
        '
        Me.PresetNum20.Location = New System.Drawing.Point(3, 1047)
        Me.PresetNum20.Name = "PresetNum20"
        Me.PresetNum20.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum20.Text = "20"
        '
        'Preset20NameL1
        '
        Me.Preset20NameL1.Location = New System.Drawing.Point(38, 1045)
        Me.Preset20NameL1.Name = "Preset20NameL1"
        Me.Preset20NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum19
        '
        Me.PresetNum19.Location = New System.Drawing.Point(3, 992)
        Me.PresetNum19.Name = "PresetNum19"
        Me.PresetNum19.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum19.Text = "19"
        '
        'Preset19NameL1
        '
        Me.Preset19NameL1.Location = New System.Drawing.Point(38, 990)
        Me.Preset19NameL1.Name = "Preset19NameL1"
        Me.Preset19NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum18
        '
        Me.PresetNum18.Location = New System.Drawing.Point(3, 937)
        Me.PresetNum18.Name = "PresetNum18"
        Me.PresetNum18.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum18.Text = "18"
        '
        'Preset18NameL1
        '
        Me.Preset18NameL1.Location = New System.Drawing.Point(38, 935)
        Me.Preset18NameL1.Name = "Preset18NameL1"
        Me.Preset18NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum17
        '
        Me.PresetNum17.Location = New System.Drawing.Point(3, 882)
        Me.PresetNum17.Name = "PresetNum17"
        Me.PresetNum17.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum17.Text = "17"
        '
        'Preset17NameL1
        '
        Me.Preset17NameL1.Location = New System.Drawing.Point(38, 880)
        Me.Preset17NameL1.Name = "Preset17NameL1"
        Me.Preset17NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum16
        '
        Me.PresetNum16.Location = New System.Drawing.Point(3, 827)
        Me.PresetNum16.Name = "PresetNum16"
        Me.PresetNum16.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum16.Text = "16"
        '
        'Preset16NameL1
        '
        Me.Preset16NameL1.Location = New System.Drawing.Point(38, 825)
        Me.Preset16NameL1.Name = "Preset16NameL1"
        Me.Preset16NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum15
        '
        Me.PresetNum15.Location = New System.Drawing.Point(3, 772)
        Me.PresetNum15.Name = "PresetNum15"
        Me.PresetNum15.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum15.Text = "15"
        '
        'Preset15NameL1
        '
        Me.Preset15NameL1.Location = New System.Drawing.Point(38, 770)
        Me.Preset15NameL1.Name = "Preset15NameL1"
        Me.Preset15NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum14
        '
        Me.PresetNum14.Location = New System.Drawing.Point(3, 717)
        Me.PresetNum14.Name = "PresetNum14"
        Me.PresetNum14.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum14.Text = "14"
        '
        'Preset14NameL1
        '
        Me.Preset14NameL1.Location = New System.Drawing.Point(38, 715)
        Me.Preset14NameL1.Name = "Preset14NameL1"
        Me.Preset14NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum13
        '
        Me.PresetNum13.Location = New System.Drawing.Point(3, 662)
        Me.PresetNum13.Name = "PresetNum13"
        Me.PresetNum13.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum13.Text = "13"
        '
        'Preset13NameL1
        '
        Me.Preset13NameL1.Location = New System.Drawing.Point(38, 660)
        Me.Preset13NameL1.Name = "Preset13NameL1"
        Me.Preset13NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum12
        '
        Me.PresetNum12.Location = New System.Drawing.Point(3, 607)
        Me.PresetNum12.Name = "PresetNum12"
        Me.PresetNum12.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum12.Text = "12"
        '
        'Preset12NameL1
        '
        Me.Preset12NameL1.Location = New System.Drawing.Point(38, 605)
        Me.Preset12NameL1.Name = "Preset12NameL1"
        Me.Preset12NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum11
        '
        Me.PresetNum11.Location = New System.Drawing.Point(3, 552)
        Me.PresetNum11.Name = "PresetNum11"
        Me.PresetNum11.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum11.Text = "11"
        '
        'Preset11NameL1
        '
        Me.Preset11NameL1.Location = New System.Drawing.Point(38, 550)
        Me.Preset11NameL1.Name = "Preset11NameL1"
        Me.Preset11NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'CellsLabel
        '
        Me.CellsLabel.Location = New System.Drawing.Point(5, 65)
        Me.CellsLabel.Name = "CellsLabel"
        Me.CellsLabel.Size = New System.Drawing.Size(230, 20)
        Me.CellsLabel.Text = "Cells"
        '
        'DischargeVoltsLabel
        '
        Me.DischargeVoltsLabel.Location = New System.Drawing.Point(5, 65)
        Me.DischargeVoltsLabel.Name = "DischargeVoltsLabel"
        Me.DischargeVoltsLabel.Size = New System.Drawing.Size(230, 20)
        Me.DischargeVoltsLabel.Text = "Discharge Volts"
        '
        'CellsList
        '
        Me.CellsList.Location = New System.Drawing.Point(250, 63)
        Me.CellsList.Name = "CellsList"
        Me.CellsList.Size = New System.Drawing.Size(180, 21)
        '
        'DischargeVoltsList
        '
        Me.DischargeVoltsList.Location = New System.Drawing.Point(250, 63)
        Me.DischargeVoltsList.Name = "DischargeVoltsList"
        Me.DischargeVoltsList.Size = New System.Drawing.Size(180, 21)
        '
        'MaxAmpsList
        '
        Me.MaxAmpsList.Location = New System.Drawing.Point(250, 360)
        Me.MaxAmpsList.Name = "MaxAmpsList"
        Me.MaxAmpsList.Size = New System.Drawing.Size(180, 21)
        '
        'MaxAmpsLabel
        '
        Me.MaxAmpsLabel.Location = New System.Drawing.Point(5, 362)
        Me.MaxAmpsLabel.Name = "MaxAmpsLabel"
        Me.MaxAmpsLabel.Size = New System.Drawing.Size(230, 20)
        Me.MaxAmpsLabel.Text = "Max Amps"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(755, 77)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(118, 20)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(755, 101)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(118, 20)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Preset1ShowList
        '
        Me.Preset1ShowList.Location = New System.Drawing.Point(172, 0)
        Me.Preset1ShowList.Name = "Preset1ShowList"
        Me.Preset1ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset1ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT4ShowList
        '
        Me.PresetT4ShowList.Location = New System.Drawing.Point(172, 1650)
        Me.PresetT4ShowList.Name = "PresetT4ShowList"
        Me.PresetT4ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT4ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT3ShowList
        '
        Me.PresetT3ShowList.Location = New System.Drawing.Point(172, 1595)
        Me.PresetT3ShowList.Name = "PresetT3ShowList"
        Me.PresetT3ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT3ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT2ShowList
        '
        Me.PresetT2ShowList.Location = New System.Drawing.Point(172, 1540)
        Me.PresetT2ShowList.Name = "PresetT2ShowList"
        Me.PresetT2ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT2ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT1ShowList
        '
        Me.PresetT1ShowList.Location = New System.Drawing.Point(172, 1485)
        Me.PresetT1ShowList.Name = "PresetT1ShowList"
        Me.PresetT1ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT1ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset25ShowList
        '
        Me.Preset25ShowList.Location = New System.Drawing.Point(172, 1320)
        Me.Preset25ShowList.Name = "Preset25ShowList"
        Me.Preset25ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset25ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset24ShowList
        '
        Me.Preset24ShowList.Location = New System.Drawing.Point(172, 1265)
        Me.Preset24ShowList.Name = "Preset24ShowList"
        Me.Preset24ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset24ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'DataBindingSource
        '
        Me.DataBindingSource.DataMember = "Data"
        Me.DataBindingSource.DataSource = Me.DataSetChg
        '
        'DisableNetwork
        '
        Me.DisableNetwork.Location = New System.Drawing.Point(5, 197)
        Me.DisableNetwork.Name = "DisableNetwork"
        Me.DisableNetwork.Size = New System.Drawing.Size(236, 20)
        Me.DisableNetwork.Text = "Disable Network"
        Me.DisableNetwork.UseVisualStyleBackColor = True
        '
        'CountErrorBut
        '
        Me.CountErrorBut.Location = New System.Drawing.Point(195, 452)
        Me.CountErrorBut.Name = "CountErrorBut"
        Me.CountErrorBut.Size = New System.Drawing.Size(180, 23)
        Me.CountErrorBut.Text = "Count Error"
        Me.CountErrorBut.UseVisualStyleBackColor = True
        '
        'BalDischargeLabel
        '
        Me.BalDischargeLabel.Location = New System.Drawing.Point(5, 263)
        Me.BalDischargeLabel.Name = "BalDischargeLabel"
        Me.BalDischargeLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalDischargeLabel.Text = "Bal Discharge"
        '
        'BalDischargeList
        '
        Me.BalDischargeList.Location = New System.Drawing.Point(250, 261)
        Me.BalDischargeList.Name = "BalDischargeList"
        Me.BalDischargeList.Size = New System.Drawing.Size(180, 21)
        '
        'StartPacksLabel
        '
        Me.StartPacksLabel.Location = New System.Drawing.Point(5, 98)
        Me.StartPacksLabel.Name = "StartPacksLabel"
        Me.StartPacksLabel.Size = New System.Drawing.Size(230, 20)
        Me.StartPacksLabel.Text = "Start Packs"
        '
        'StartPacksList
        '
        Me.StartPacksList.Location = New System.Drawing.Point(250, 96)
        Me.StartPacksList.Name = "StartPacksList"
        Me.StartPacksList.Size = New System.Drawing.Size(180, 21)
        '
        'XHNodeWiring
        '
        Me.XHNodeWiring.Location = New System.Drawing.Point(5, 221)
        Me.XHNodeWiring.Name = "XHNodeWiring"
        Me.XHNodeWiring.Size = New System.Drawing.Size(118, 21)
        Me.XHNodeWiring.Items.AddRange(New Object() {"XH/EH Wiring", "FMA Wiring"})
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 245)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(236, 20)
        '
        'AhOutMLabel
        '
        Me.AhOutMLabel.Location = New System.Drawing.Point(5, 161)
        Me.AhOutMLabel.Name = "AhOutMLabel"
        Me.AhOutMLabel.Size = New System.Drawing.Size(118, 20)
        Me.AhOutMLabel.Text = "Ah Out M"
        '
        'AhOutMOUT
        '
        Me.AhOutMOUT.Location = New System.Drawing.Point(127, 159)
        Me.AhOutMOUT.Name = "AhOutMOUT"
        Me.AhOutMOUT.Size = New System.Drawing.Size(118, 20)
        Me.AhOutMOUT.Text = "Ah Out M"
        '
        'AhInMLabel
        '
        Me.AhInMLabel.Location = New System.Drawing.Point(5, 183)
        Me.AhInMLabel.Name = "AhInMLabel"
        Me.AhInMLabel.Size = New System.Drawing.Size(118, 20)
        Me.AhInMLabel.Text = "Ah In M"
        '
        'AhInMOUT
        '
        Me.AhInMOUT.Location = New System.Drawing.Point(127, 181)
        Me.AhInMOUT.Name = "AhInMOUT"
        Me.AhInMOUT.Size = New System.Drawing.Size(118, 20)
        Me.AhInMOUT.Text = "Ah In M"
        '
        'AhOutSLabel
        '
        Me.AhOutSLabel.Location = New System.Drawing.Point(5, 139)
        Me.AhOutSLabel.Name = "AhOutSLabel"
        Me.AhOutSLabel.Size = New System.Drawing.Size(118, 20)
        Me.AhOutSLabel.Text = "Ah Out S"
        '
        'AhOutSOUT
        '
        Me.AhOutSOUT.Location = New System.Drawing.Point(127, 137)
        Me.AhOutSOUT.Name = "AhOutSOUT"
        Me.AhOutSOUT.Size = New System.Drawing.Size(118, 20)
        Me.AhOutSOUT.Text = "Ah Out S"
        '
        'AhInSLabel
        '
        Me.AhInSLabel.Location = New System.Drawing.Point(5, 161)
        Me.AhInSLabel.Name = "AhInSLabel"
        Me.AhInSLabel.Size = New System.Drawing.Size(118, 20)
        Me.AhInSLabel.Text = "Ah In S"
        '
        'AhInSOUT
        '
        Me.AhInSOUT.Location = New System.Drawing.Point(127, 159)
        Me.AhInSOUT.Name = "AhInSOUT"
        Me.AhInSOUT.Size = New System.Drawing.Size(118, 20)
        Me.AhInSOUT.Text = "Ah In S"
        '
        'HKing
        '
        Me.HKing.Location = New System.Drawing.Point(755, 125)
        Me.HKing.Name = "HKing"
        Me.HKing.Size = New System.Drawing.Size(236, 20)
        Me.HKing.Text = "H King"
        Me.HKing.UseVisualStyleBackColor = True
        '
        'Firmware19KBS
        '
        Me.Firmware19KBS.Location = New System.Drawing.Point(460, 34)
        Me.Firmware19KBS.Name = "Firmware19KBS"
        Me.Firmware19KBS.Size = New System.Drawing.Size(200, 20)
        Me.Firmware19KBS.Text = "Firmware19 KBS"
        Me.Firmware19KBS.UseVisualStyleBackColor = True
        Me.Firmware19KBS.Visible = False
        '
        'FatboyWarning
        '
        Me.FatboyWarning.Location = New System.Drawing.Point(755, 149)
        Me.FatboyWarning.Name = "FatboyWarning"
        Me.FatboyWarning.Size = New System.Drawing.Size(118, 20)
        '
        'ErrorBox
        '
        Me.ErrorBox.Location = New System.Drawing.Point(5, 5)
        Me.ErrorBox.Name = "ErrorBox"
        Me.ErrorBox.Size = New System.Drawing.Size(766, 440)
        Me.ErrorBox.Multiline = True
        Me.ErrorBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Preset23ShowList
        '
        Me.Preset23ShowList.Location = New System.Drawing.Point(172, 1210)
        Me.Preset23ShowList.Name = "Preset23ShowList"
        Me.Preset23ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset23ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset22ShowList
        '
        Me.Preset22ShowList.Location = New System.Drawing.Point(172, 1155)
        Me.Preset22ShowList.Name = "Preset22ShowList"
        Me.Preset22ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset22ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset21ShowList
        '
        Me.Preset21ShowList.Location = New System.Drawing.Point(172, 1100)
        Me.Preset21ShowList.Name = "Preset21ShowList"
        Me.Preset21ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset21ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset20ShowList
        '
        Me.Preset20ShowList.Location = New System.Drawing.Point(172, 1045)
        Me.Preset20ShowList.Name = "Preset20ShowList"
        Me.Preset20ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset20ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset19ShowList
        '
        Me.Preset19ShowList.Location = New System.Drawing.Point(172, 990)
        Me.Preset19ShowList.Name = "Preset19ShowList"
        Me.Preset19ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset19ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset18ShowList
        '
        Me.Preset18ShowList.Location = New System.Drawing.Point(172, 935)
        Me.Preset18ShowList.Name = "Preset18ShowList"
        Me.Preset18ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset18ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset17ShowList
        '
        Me.Preset17ShowList.Location = New System.Drawing.Point(172, 880)
        Me.Preset17ShowList.Name = "Preset17ShowList"
        Me.Preset17ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset17ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset16ShowList
        '
        Me.Preset16ShowList.Location = New System.Drawing.Point(172, 825)
        Me.Preset16ShowList.Name = "Preset16ShowList"
        Me.Preset16ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset16ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset15ShowList
        '
        Me.Preset15ShowList.Location = New System.Drawing.Point(172, 770)
        Me.Preset15ShowList.Name = "Preset15ShowList"
        Me.Preset15ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset15ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset14ShowList
        '
        Me.Preset14ShowList.Location = New System.Drawing.Point(172, 715)
        Me.Preset14ShowList.Name = "Preset14ShowList"
        Me.Preset14ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset14ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset13ShowList
        '
        Me.Preset13ShowList.Location = New System.Drawing.Point(172, 660)
        Me.Preset13ShowList.Name = "Preset13ShowList"
        Me.Preset13ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset13ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset12ShowList
        '
        Me.Preset12ShowList.Location = New System.Drawing.Point(172, 605)
        Me.Preset12ShowList.Name = "Preset12ShowList"
        Me.Preset12ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset12ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset11ShowList
        '
        Me.Preset11ShowList.Location = New System.Drawing.Point(172, 550)
        Me.Preset11ShowList.Name = "Preset11ShowList"
        Me.Preset11ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset11ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset10ShowList
        '
        Me.Preset10ShowList.Location = New System.Drawing.Point(172, 495)
        Me.Preset10ShowList.Name = "Preset10ShowList"
        Me.Preset10ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset10ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset9ShowList
        '
        Me.Preset9ShowList.Location = New System.Drawing.Point(172, 440)
        Me.Preset9ShowList.Name = "Preset9ShowList"
        Me.Preset9ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset9ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset8ShowList
        '
        Me.Preset8ShowList.Location = New System.Drawing.Point(172, 385)
        Me.Preset8ShowList.Name = "Preset8ShowList"
        Me.Preset8ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset8ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset7ShowList
        '
        Me.Preset7ShowList.Location = New System.Drawing.Point(172, 330)
        Me.Preset7ShowList.Name = "Preset7ShowList"
        Me.Preset7ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset7ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset6ShowList
        '
        Me.Preset6ShowList.Location = New System.Drawing.Point(172, 275)
        Me.Preset6ShowList.Name = "Preset6ShowList"
        Me.Preset6ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset6ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset5ShowList
        '
        Me.Preset5ShowList.Location = New System.Drawing.Point(172, 220)
        Me.Preset5ShowList.Name = "Preset5ShowList"
        Me.Preset5ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset5ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset4ShowList
        '
        Me.Preset4ShowList.Location = New System.Drawing.Point(172, 165)
        Me.Preset4ShowList.Name = "Preset4ShowList"
        Me.Preset4ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset4ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset3ShowList
        '
        Me.Preset3ShowList.Location = New System.Drawing.Point(172, 110)
        Me.Preset3ShowList.Name = "Preset3ShowList"
        Me.Preset3ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset3ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset2ShowList
        '
        Me.Preset2ShowList.Location = New System.Drawing.Point(172, 55)
        Me.Preset2ShowList.Name = "Preset2ShowList"
        Me.Preset2ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.Preset2ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetTabs
        '
        Me.PresetTabs.Controls.Add(Me.General)
        Me.PresetTabs.Controls.Add(Me.CellDetection)
        Me.PresetTabs.Controls.Add(Me.Charge)
        Me.PresetTabs.Controls.Add(Me.Discharge)
        Me.PresetTabs.Controls.Add(Me.Screens)
        Me.PresetTabs.Controls.Add(Me.Balance)
        Me.PresetTabs.Controls.Add(Me.Termination)
        Me.PresetTabs.Controls.Add(Me.Fuel)
        Me.PresetTabs.Controls.Add(Me.Safety)
        Me.PresetTabs.Controls.Add(Me.Properties)
        Me.PresetTabs.Location = New System.Drawing.Point(272, 70)
        Me.PresetTabs.Name = "PresetTabs"
        Me.PresetTabs.Size = New System.Drawing.Size(499, 405)
        '
        'CellDetection
        '
        Me.CellDetection.Controls.Add(Me.CellDetectMinVLabel)
        Me.CellDetection.Controls.Add(Me.CellDetectMinVList)
        Me.CellDetection.Controls.Add(Me.AutoDetectMaxVList)
        Me.CellDetection.Controls.Add(Me.AutoDetectMaxVLabel)
        Me.CellDetection.Controls.Add(Me.ZeroChargeList)
        Me.CellDetection.Controls.Add(Me.ZeroChargeLabel)
        Me.CellDetection.Controls.Add(Me.RequireNodesList)
        Me.CellDetection.Controls.Add(Me.RequireNodesLabel)
        Me.CellDetection.Controls.Add(Me.CellDetectMaxVLabel)
        Me.CellDetection.Controls.Add(Me.CellDetectMaxVList)
        Me.CellDetection.Controls.Add(Me.PresetDetection)
        Me.CellDetection.Controls.Add(Me.NiCdDetectionLabel)
        Me.CellDetection.Controls.Add(Me.NiCdDetectionList)
        Me.CellDetection.Controls.Add(Me.VerifyCellsMinutesLabel)
        Me.CellDetection.Controls.Add(Me.VerifyCellsMinutesList)
        Me.CellDetection.Controls.Add(Me.StopCellsChangeList)
        Me.CellDetection.Controls.Add(Me.StopCellsChangeLabel)
        Me.CellDetection.Name = "CellDetection"
        Me.CellDetection.AutoScroll = True
        Me.CellDetection.Padding = New System.Windows.Forms.Padding(3)
        Me.CellDetection.TabIndex = 14
        Me.CellDetection.Text = "Cell Detection"
        Me.CellDetection.UseVisualStyleBackColor = True
        '
        'BalanceStartVoltsLabel
        '
        Me.BalanceStartVoltsLabel.Location = New System.Drawing.Point(5, 32)
        Me.BalanceStartVoltsLabel.Name = "BalanceStartVoltsLabel"
        Me.BalanceStartVoltsLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalanceStartVoltsLabel.Text = "Balance Start Volts"
        '
        'BalanceStartVoltsList
        '
        Me.BalanceStartVoltsList.Location = New System.Drawing.Point(250, 30)
        Me.BalanceStartVoltsList.Name = "BalanceStartVoltsList"
        Me.BalanceStartVoltsList.Size = New System.Drawing.Size(180, 21)
        '
        'BalAmpsLimitLabel
        '
        Me.BalAmpsLimitLabel.Location = New System.Drawing.Point(5, 65)
        Me.BalAmpsLimitLabel.Name = "BalAmpsLimitLabel"
        Me.BalAmpsLimitLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalAmpsLimitLabel.Text = "Bal Amps Limit"
        '
        'BalAmpsLimitList
        '
        Me.BalAmpsLimitList.Location = New System.Drawing.Point(250, 63)
        Me.BalAmpsLimitList.Name = "BalAmpsLimitList"
        Me.BalAmpsLimitList.Size = New System.Drawing.Size(180, 21)
        '
        'BalSetPointLabel
        '
        Me.BalSetPointLabel.Location = New System.Drawing.Point(5, 98)
        Me.BalSetPointLabel.Name = "BalSetPointLabel"
        Me.BalSetPointLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalSetPointLabel.Text = "Bal Set Point"
        '
        'BalSetPointList
        '
        Me.BalSetPointList.Location = New System.Drawing.Point(250, 96)
        Me.BalSetPointList.Name = "BalSetPointList"
        Me.BalSetPointList.Size = New System.Drawing.Size(180, 21)
        '
        'SafetyChgDiffLabel
        '
        Me.SafetyChgDiffLabel.Location = New System.Drawing.Point(5, 65)
        Me.SafetyChgDiffLabel.Name = "SafetyChgDiffLabel"
        Me.SafetyChgDiffLabel.Size = New System.Drawing.Size(230, 20)
        Me.SafetyChgDiffLabel.Text = "Safety Chg Diff"
        '
        'SafetyChgDiffList
        '
        Me.SafetyChgDiffList.Location = New System.Drawing.Point(250, 63)
        Me.SafetyChgDiffList.Name = "SafetyChgDiffList"
        Me.SafetyChgDiffList.Size = New System.Drawing.Size(180, 21)
        '
        'DischargeAmpsLabel
        '
        Me.DischargeAmpsLabel.Location = New System.Drawing.Point(5, 32)
        Me.DischargeAmpsLabel.Name = "DischargeAmpsLabel"
        Me.DischargeAmpsLabel.Size = New System.Drawing.Size(230, 20)
        Me.DischargeAmpsLabel.Text = "Discharge Amps"
        '
        'DischargeAmpsList
        '
        Me.DischargeAmpsList.Location = New System.Drawing.Point(250, 30)
        Me.DischargeAmpsList.Name = "DischargeAmpsList"
        Me.DischargeAmpsList.Size = New System.Drawing.Size(180, 21)
        '
        'FrequencyList
        '
        Me.FrequencyList.Location = New System.Drawing.Point(250, 558)
        Me.FrequencyList.Name = "FrequencyList"
        Me.FrequencyList.Size = New System.Drawing.Size(180, 21)
        '
        'ChargeVoltsList
        '
        Me.ChargeVoltsList.Location = New System.Drawing.Point(250, 63)
        Me.ChargeVoltsList.Name = "ChargeVoltsList"
        Me.ChargeVoltsList.Size = New System.Drawing.Size(180, 21)
        '
        'ChargeVoltsLabel
        '
        Me.ChargeVoltsLabel.Location = New System.Drawing.Point(5, 65)
        Me.ChargeVoltsLabel.Name = "ChargeVoltsLabel"
        Me.ChargeVoltsLabel.Size = New System.Drawing.Size(230, 20)
        Me.ChargeVoltsLabel.Text = "Charge Volts"
        '
        'CyclesLabel
        '
        Me.CyclesLabel.Location = New System.Drawing.Point(5, 329)
        Me.CyclesLabel.Name = "CyclesLabel"
        Me.CyclesLabel.Size = New System.Drawing.Size(230, 20)
        Me.CyclesLabel.Text = "Cycles"
        '
        'CyclesList
        '
        Me.CyclesList.Location = New System.Drawing.Point(250, 327)
        Me.CyclesList.Name = "CyclesList"
        Me.CyclesList.Size = New System.Drawing.Size(180, 21)
        '
        'FrequencyLabel
        '
        Me.FrequencyLabel.Location = New System.Drawing.Point(5, 560)
        Me.FrequencyLabel.Name = "FrequencyLabel"
        Me.FrequencyLabel.Size = New System.Drawing.Size(230, 20)
        Me.FrequencyLabel.Text = "Frequency"
        '
        'BalanceModeList
        '
        Me.BalanceModeList.Location = New System.Drawing.Point(250, 129)
        Me.BalanceModeList.Name = "BalanceModeList"
        Me.BalanceModeList.Size = New System.Drawing.Size(180, 21)
        '
        'BalanceModeLabel
        '
        Me.BalanceModeLabel.Location = New System.Drawing.Point(5, 131)
        Me.BalanceModeLabel.Name = "BalanceModeLabel"
        Me.BalanceModeLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalanceModeLabel.Text = "Balance Mode"
        '
        'Termination
        '
        Me.Termination.Controls.Add(Me.CVTimeoutLabel)
        Me.Termination.Controls.Add(Me.CVTimeoutList)
        Me.Termination.Controls.Add(Me.ManualTermLabel)
        Me.Termination.Controls.Add(Me.ManualTermList)
        Me.Termination.Controls.Add(Me.CVBadPackLabel)
        Me.Termination.Controls.Add(Me.CVBadPackList)
        Me.Termination.Controls.Add(Me.TermModeLabel)
        Me.Termination.Controls.Add(Me.TermModeList)
        Me.Termination.Controls.Add(Me.CVTerminationLabel)
        Me.Termination.Controls.Add(Me.CVTerminationList)
        Me.Termination.Controls.Add(Me.PeakDetSkipMinLabel)
        Me.Termination.Controls.Add(Me.PeakDetSkipMinList)
        Me.Termination.Controls.Add(Me.FallbackVoltsLabel)
        Me.Termination.Controls.Add(Me.FallbackVoltsList)
        Me.Termination.Controls.Add(Me.PresetTermination)
        Me.Termination.Controls.Add(Me.ChgTimeOutLabel)
        Me.Termination.Controls.Add(Me.ChgTimeOutList)
        Me.Termination.Controls.Add(Me.RequireChgVoltsLabel)
        Me.Termination.Controls.Add(Me.RequireChgVoltsList)
        Me.Termination.Controls.Add(Me.ErrorAmpsChangeLabel)
        Me.Termination.Controls.Add(Me.ErrorAmpsChangeList)
        Me.Termination.Controls.Add(Me.ReduceFallbackLabel)
        Me.Termination.Controls.Add(Me.ReduceFallbackList)
        Me.Termination.Name = "Termination"
        Me.Termination.AutoScroll = True
        Me.Termination.Padding = New System.Windows.Forms.Padding(3)
        Me.Termination.TabIndex = 19
        Me.Termination.Text = "Termination"
        Me.Termination.UseVisualStyleBackColor = True
        '
        'TermModeLabel
        '
        Me.TermModeLabel.Location = New System.Drawing.Point(5, 32)
        Me.TermModeLabel.Name = "TermModeLabel"
        Me.TermModeLabel.Size = New System.Drawing.Size(230, 20)
        Me.TermModeLabel.Text = "Term Mode"
        '
        'TermModeList
        '
        Me.TermModeList.Location = New System.Drawing.Point(250, 30)
        Me.TermModeList.Name = "TermModeList"
        Me.TermModeList.Size = New System.Drawing.Size(180, 21)
        '
        'CVTerminationLabel
        '
        Me.CVTerminationLabel.Location = New System.Drawing.Point(5, 65)
        Me.CVTerminationLabel.Name = "CVTerminationLabel"
        Me.CVTerminationLabel.Size = New System.Drawing.Size(230, 20)
        Me.CVTerminationLabel.Text = "CV Termination"
        '
        'CVTerminationList
        '
        Me.CVTerminationList.Location = New System.Drawing.Point(250, 63)
        Me.CVTerminationList.Name = "CVTerminationList"
        Me.CVTerminationList.Size = New System.Drawing.Size(180, 21)
        '
        'PeakDetSkipMinLabel
        '
        Me.PeakDetSkipMinLabel.Location = New System.Drawing.Point(5, 98)
        Me.PeakDetSkipMinLabel.Name = "PeakDetSkipMinLabel"
        Me.PeakDetSkipMinLabel.Size = New System.Drawing.Size(230, 20)
        Me.PeakDetSkipMinLabel.Text = "Peak Det Skip Min"
        '
        'PeakDetSkipMinList
        '
        Me.PeakDetSkipMinList.Location = New System.Drawing.Point(250, 96)
        Me.PeakDetSkipMinList.Name = "PeakDetSkipMinList"
        Me.PeakDetSkipMinList.Size = New System.Drawing.Size(180, 21)
        '
        'FallbackVoltsLabel
        '
        Me.FallbackVoltsLabel.Location = New System.Drawing.Point(5, 131)
        Me.FallbackVoltsLabel.Name = "FallbackVoltsLabel"
        Me.FallbackVoltsLabel.Size = New System.Drawing.Size(230, 20)
        Me.FallbackVoltsLabel.Text = "Fallback Volts"
        '
        'FallbackVoltsList
        '
        Me.FallbackVoltsList.Location = New System.Drawing.Point(250, 129)
        Me.FallbackVoltsList.Name = "FallbackVoltsList"
        Me.FallbackVoltsList.Size = New System.Drawing.Size(180, 21)
        '
        'ChargeAmpsLabel
        '
        Me.ChargeAmpsLabel.Location = New System.Drawing.Point(5, 32)
        Me.ChargeAmpsLabel.Name = "ChargeAmpsLabel"
        Me.ChargeAmpsLabel.Size = New System.Drawing.Size(230, 20)
        Me.ChargeAmpsLabel.Text = "Charge Amps"
        '
        'ChargeAmpsList
        '
        Me.ChargeAmpsList.Location = New System.Drawing.Point(250, 30)
        Me.ChargeAmpsList.Name = "ChargeAmpsList"
        Me.ChargeAmpsList.Size = New System.Drawing.Size(180, 21)
        '
        'MaxAutoAmpsLabel
        '
        Me.MaxAutoAmpsLabel.Location = New System.Drawing.Point(5, 197)
        Me.MaxAutoAmpsLabel.Name = "MaxAutoAmpsLabel"
        Me.MaxAutoAmpsLabel.Size = New System.Drawing.Size(230, 20)
        Me.MaxAutoAmpsLabel.Text = "Max Auto Amps"
        '
        'MaxAutoAmpsList
        '
        Me.MaxAutoAmpsList.Location = New System.Drawing.Point(250, 195)
        Me.MaxAutoAmpsList.Name = "MaxAutoAmpsList"
        Me.MaxAutoAmpsList.Size = New System.Drawing.Size(180, 21)
        '
        'StartAutoAmpsLabel
        '
        Me.StartAutoAmpsLabel.Location = New System.Drawing.Point(5, 164)
        Me.StartAutoAmpsLabel.Name = "StartAutoAmpsLabel"
        Me.StartAutoAmpsLabel.Size = New System.Drawing.Size(230, 20)
        Me.StartAutoAmpsLabel.Text = "Start Auto Amps"
        '
        'StartAutoAmpsList
        '
        Me.StartAutoAmpsList.Location = New System.Drawing.Point(250, 162)
        Me.StartAutoAmpsList.Name = "StartAutoAmpsList"
        Me.StartAutoAmpsList.Size = New System.Drawing.Size(180, 21)
        '
        'ZeroChargeList
        '
        Me.ZeroChargeList.Location = New System.Drawing.Point(250, 261)
        Me.ZeroChargeList.Name = "ZeroChargeList"
        Me.ZeroChargeList.Size = New System.Drawing.Size(180, 21)
        '
        'ZeroChargeLabel
        '
        Me.ZeroChargeLabel.Location = New System.Drawing.Point(5, 263)
        Me.ZeroChargeLabel.Name = "ZeroChargeLabel"
        Me.ZeroChargeLabel.Size = New System.Drawing.Size(230, 20)
        Me.ZeroChargeLabel.Text = "Zero Charge"
        '
        'RequireNodesList
        '
        Me.RequireNodesList.Location = New System.Drawing.Point(250, 162)
        Me.RequireNodesList.Name = "RequireNodesList"
        Me.RequireNodesList.Size = New System.Drawing.Size(180, 21)
        '
        'RequireNodesLabel
        '
        Me.RequireNodesLabel.Location = New System.Drawing.Point(5, 164)
        Me.RequireNodesLabel.Name = "RequireNodesLabel"
        Me.RequireNodesLabel.Size = New System.Drawing.Size(230, 20)
        Me.RequireNodesLabel.Text = "Require Nodes"
        '
        'PackCapacityLabel
        '
        Me.PackCapacityLabel.Location = New System.Drawing.Point(5, 395)
        Me.PackCapacityLabel.Name = "PackCapacityLabel"
        Me.PackCapacityLabel.Size = New System.Drawing.Size(230, 20)
        Me.PackCapacityLabel.Text = "Pack Capacity"
        '
        'Charge
        '
        Me.Charge.Controls.Add(Me.Inc5mALabel)
        Me.Charge.Controls.Add(Me.Inc5mAList)
        Me.Charge.Controls.Add(Me.ColdWeatherVoltsLabel)
        Me.Charge.Controls.Add(Me.ColdWeatherVoltsList)
        Me.Charge.Controls.Add(Me.Add8mVList)
        Me.Charge.Controls.Add(Me.Add8mVLabel)
        Me.Charge.Controls.Add(Me.FrequencyList)
        Me.Charge.Controls.Add(Me.ChargeVoltsList)
        Me.Charge.Controls.Add(Me.ChargeVoltsLabel)
        Me.Charge.Controls.Add(Me.FrequencyLabel)
        Me.Charge.Controls.Add(Me.ChargeAmpsLabel)
        Me.Charge.Controls.Add(Me.ChargeAmpsList)
        Me.Charge.Controls.Add(Me.MaxAutoAmpsLabel)
        Me.Charge.Controls.Add(Me.MaxAutoAmpsList)
        Me.Charge.Controls.Add(Me.StartAutoAmpsLabel)
        Me.Charge.Controls.Add(Me.StartAutoAmpsList)
        Me.Charge.Controls.Add(Me.PowerModeLabel)
        Me.Charge.Controls.Add(Me.PowerModeList)
        Me.Charge.Controls.Add(Me.AutoAmpsModeLabel)
        Me.Charge.Controls.Add(Me.AutoAmpsModeList)
        Me.Charge.Controls.Add(Me.PresetCharge)
        Me.Charge.Controls.Add(Me.ChgOffsetLabel)
        Me.Charge.Controls.Add(Me.ChgOffsetList)
        Me.Charge.Controls.Add(Me.AutoTrickleLabel)
        Me.Charge.Controls.Add(Me.AutoTrickleList)
        Me.Charge.Controls.Add(Me.TrickleTimeoutLabel)
        Me.Charge.Controls.Add(Me.TrickleTimeoutList)
        Me.Charge.Controls.Add(Me.TrickleCurrentLabel)
        Me.Charge.Controls.Add(Me.TrickleCurrentList)
        Me.Charge.Controls.Add(Me.TrickleOnlyLabel)
        Me.Charge.Controls.Add(Me.TrickleOnlyList)
        Me.Charge.Controls.Add(Me.ColdWeatherTempLabel)
        Me.Charge.Controls.Add(Me.ColdWeatherTempList)
        Me.Charge.Controls.Add(Me.FastAvgChgLabel)
        Me.Charge.Controls.Add(Me.FastAvgChgList)
        Me.Charge.Controls.Add(Me.MaxAutoChgRateLabel)
        Me.Charge.Controls.Add(Me.MaxAutoChgRateList)
        Me.Charge.Name = "Charge"
        Me.Charge.AutoScroll = True
        Me.Charge.Padding = New System.Windows.Forms.Padding(3)
        Me.Charge.TabIndex = 15
        Me.Charge.Text = "Charge"
        Me.Charge.UseVisualStyleBackColor = True
        '
        'Discharge
        '
        Me.Discharge.Controls.Add(Me.DischargeProfileLabel)
        Me.Discharge.Controls.Add(Me.DischargeProfileList)
        Me.Discharge.Controls.Add(Me.CCCVDschLabel)
        Me.Discharge.Controls.Add(Me.CCCVDschList)
        Me.Discharge.Controls.Add(Me.EndDischargeLabel)
        Me.Discharge.Controls.Add(Me.EndDischargeList)
        Me.Discharge.Controls.Add(Me.CoolDownLabel)
        Me.Discharge.Controls.Add(Me.CoolDownList)
        Me.Discharge.Controls.Add(Me.DischargeVoltsLabel)
        Me.Discharge.Controls.Add(Me.DischargeVoltsList)
        Me.Discharge.Controls.Add(Me.DischargeAmpsLabel)
        Me.Discharge.Controls.Add(Me.DischargeAmpsList)
        Me.Discharge.Controls.Add(Me.CyclesLabel)
        Me.Discharge.Controls.Add(Me.CyclesList)
        Me.Discharge.Controls.Add(Me.DischargeModeLabel)
        Me.Discharge.Controls.Add(Me.DischargeModeList)
        Me.Discharge.Controls.Add(Me.PresetDischarge)
        Me.Discharge.Controls.Add(Me.DschTimeOutLabel)
        Me.Discharge.Controls.Add(Me.DschTimeOutList)
        Me.Discharge.Controls.Add(Me.StoreChgDschLabel)
        Me.Discharge.Controls.Add(Me.StoreChgDschList)
        Me.Discharge.Controls.Add(Me.FastAvgDschLabel)
        Me.Discharge.Controls.Add(Me.FastAvgDschList)
        Me.Discharge.Name = "Discharge"
        Me.Discharge.AutoScroll = True
        Me.Discharge.Padding = New System.Windows.Forms.Padding(3)
        Me.Discharge.TabIndex = 16
        Me.Discharge.Text = "Discharge"
        Me.Discharge.UseVisualStyleBackColor = True
        '
        'Balance
        '
        Me.Balance.Controls.Add(Me.UnbalAutoCellLimitList)
        Me.Balance.Controls.Add(Me.UnbalAutoCellLimitLabel)
        Me.Balance.Controls.Add(Me.BalDischargeLabel)
        Me.Balance.Controls.Add(Me.BalDischargeList)
        Me.Balance.Controls.Add(Me.BalanceStartVoltsLabel)
        Me.Balance.Controls.Add(Me.BalanceStartVoltsList)
        Me.Balance.Controls.Add(Me.BalAmpsLimitLabel)
        Me.Balance.Controls.Add(Me.BalAmpsLimitList)
        Me.Balance.Controls.Add(Me.BalSetPointLabel)
        Me.Balance.Controls.Add(Me.BalSetPointList)
        Me.Balance.Controls.Add(Me.BalanceModeList)
        Me.Balance.Controls.Add(Me.BalanceModeLabel)
        Me.Balance.Controls.Add(Me.UnbalCellLimitLabel)
        Me.Balance.Controls.Add(Me.UnbalCellLimitList)
        Me.Balance.Controls.Add(Me.BalanceCSETLabel)
        Me.Balance.Controls.Add(Me.BalanceCSETList)
        Me.Balance.Controls.Add(Me.BalanceSpeed16xLabel)
        Me.Balance.Controls.Add(Me.BalanceSpeed16xList)
        Me.Balance.Controls.Add(Me.PresetBalance)
        Me.Balance.Controls.Add(Me.BalChargeLabel)
        Me.Balance.Controls.Add(Me.BalChargeList)
        Me.Balance.Controls.Add(Me.BalDeadBandLabel)
        Me.Balance.Controls.Add(Me.BalDeadBandList)
        Me.Balance.Controls.Add(Me.RequireBalanceDoneLabel)
        Me.Balance.Controls.Add(Me.RequireBalanceDoneList)
        Me.Balance.Name = "Balance"
        Me.Balance.AutoScroll = True
        Me.Balance.Padding = New System.Windows.Forms.Padding(3)
        Me.Balance.TabIndex = 18
        Me.Balance.Text = "Balance"
        Me.Balance.UseVisualStyleBackColor = True
        '
        'General
        '
        Me.General.Controls.Add(Me.PackCapacityList)
        Me.General.Controls.Add(Me.CellsLabel)
        Me.General.Controls.Add(Me.CellsList)
        Me.General.Controls.Add(Me.MaxAmpsList)
        Me.General.Controls.Add(Me.MaxAmpsLabel)
        Me.General.Controls.Add(Me.StartPacksLabel)
        Me.General.Controls.Add(Me.StartPacksList)
        Me.General.Controls.Add(Me.PackCapacityLabel)
        Me.General.Controls.Add(Me.OptimizationList)
        Me.General.Controls.Add(Me.OptimizationLabel)
        Me.General.Controls.Add(Me.LockPresetList)
        Me.General.Controls.Add(Me.LockPresetLabel)
        Me.General.Controls.Add(Me.ShowValidatedList)
        Me.General.Controls.Add(Me.ShowValidatedLabel)
        Me.General.Controls.Add(Me.CreatedONLabel)
        Me.General.Controls.Add(Me.CreatedONList)
        Me.General.Controls.Add(Me.BeepAtLabel)
        Me.General.Controls.Add(Me.BeepAtList)
        Me.General.Controls.Add(Me.CellOverVoltageLabel)
        Me.General.Controls.Add(Me.CellOverVoltageList)
        Me.General.Controls.Add(Me.ChemistryLabel)
        Me.General.Controls.Add(Me.ChemistryList)
        Me.General.Controls.Add(Me.PresetGeneral)
        Me.General.Controls.Add(Me.VGain2PList)
        Me.General.Controls.Add(Me.VGain2PLabel)
        Me.General.Controls.Add(Me.ChecksumLabel)
        Me.General.Controls.Add(Me.ChecksumList)
        Me.General.Controls.Add(Me.VersionLabel)
        Me.General.Controls.Add(Me.VersionList)
        Me.General.Name = "General"
        Me.General.AutoScroll = True
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.TabIndex = 13
        Me.General.Text = "General"
        Me.General.UseVisualStyleBackColor = True
        '
        'OptimizationList
        '
        Me.OptimizationList.Location = New System.Drawing.Point(250, 129)
        Me.OptimizationList.Name = "OptimizationList"
        Me.OptimizationList.Size = New System.Drawing.Size(180, 21)
        '
        'OptimizationLabel
        '
        Me.OptimizationLabel.Location = New System.Drawing.Point(5, 131)
        Me.OptimizationLabel.Name = "OptimizationLabel"
        Me.OptimizationLabel.Size = New System.Drawing.Size(230, 20)
        Me.OptimizationLabel.Text = "Optimization"
        '
        'LockPresetList
        '
        Me.LockPresetList.Location = New System.Drawing.Point(250, 162)
        Me.LockPresetList.Name = "LockPresetList"
        Me.LockPresetList.Size = New System.Drawing.Size(180, 21)
        '
        'LockPresetLabel
        '
        Me.LockPresetLabel.Location = New System.Drawing.Point(5, 164)
        Me.LockPresetLabel.Name = "LockPresetLabel"
        Me.LockPresetLabel.Size = New System.Drawing.Size(230, 20)
        Me.LockPresetLabel.Text = "Lock Preset"
        '
        'ShowValidatedList
        '
        Me.ShowValidatedList.Location = New System.Drawing.Point(250, 195)
        Me.ShowValidatedList.Name = "ShowValidatedList"
        Me.ShowValidatedList.Size = New System.Drawing.Size(180, 21)
        '
        'ShowValidatedLabel
        '
        Me.ShowValidatedLabel.Location = New System.Drawing.Point(5, 197)
        Me.ShowValidatedLabel.Name = "ShowValidatedLabel"
        Me.ShowValidatedLabel.Size = New System.Drawing.Size(230, 20)
        Me.ShowValidatedLabel.Text = "Show Validated"
        '
        'Screens
        '
        Me.Screens.Controls.Add(Me.Screen2List)
        Me.Screens.Controls.Add(Me.Screen3List)
        Me.Screens.Controls.Add(Me.Screen4List)
        Me.Screens.Controls.Add(Me.Screen5List)
        Me.Screens.Controls.Add(Me.Screen6List)
        Me.Screens.Controls.Add(Me.Screen7List)
        Me.Screens.Controls.Add(Me.Screen0List)
        Me.Screens.Controls.Add(Me.Screen1List)
        Me.Screens.Controls.Add(Me.PresetScreens)
        Me.Screens.Controls.Add(Me.Screen9Example)
        Me.Screens.Controls.Add(Me.Screen8Example)
        Me.Screens.Controls.Add(Me.Screen7Example)
        Me.Screens.Controls.Add(Me.Screen6Example)
        Me.Screens.Controls.Add(Me.Screen5Example)
        Me.Screens.Controls.Add(Me.Screen4Example)
        Me.Screens.Controls.Add(Me.Screen3Example)
        Me.Screens.Controls.Add(Me.Screen2Example)
        Me.Screens.Controls.Add(Me.Screen9HideList)
        Me.Screens.Controls.Add(Me.Screen9List)
        Me.Screens.Controls.Add(Me.Screen8HideList)
        Me.Screens.Controls.Add(Me.Screen8List)
        Me.Screens.Controls.Add(Me.Screen10Example)
        Me.Screens.Controls.Add(Me.Screen10HideList)
        Me.Screens.Controls.Add(Me.Screen10List)
        Me.Screens.Controls.Add(Me.Screen11Example)
        Me.Screens.Controls.Add(Me.Screen11HideList)
        Me.Screens.Controls.Add(Me.Screen11List)
        Me.Screens.Controls.Add(Me.Screen0Number)
        Me.Screens.Controls.Add(Me.Screen11Number)
        Me.Screens.Controls.Add(Me.Screen10Number)
        Me.Screens.Controls.Add(Me.Screen9Number)
        Me.Screens.Controls.Add(Me.Screen8Number)
        Me.Screens.Controls.Add(Me.Screen7Number)
        Me.Screens.Controls.Add(Me.Screen6Number)
        Me.Screens.Controls.Add(Me.Screen5Number)
        Me.Screens.Controls.Add(Me.Screen4Number)
        Me.Screens.Controls.Add(Me.Screen3Number)
        Me.Screens.Controls.Add(Me.Screen2Number)
        Me.Screens.Controls.Add(Me.Screen1Number)
        Me.Screens.Controls.Add(Me.Screen1HideList)
        Me.Screens.Controls.Add(Me.Screen0HideList)
        Me.Screens.Controls.Add(Me.Screen7HideList)
        Me.Screens.Controls.Add(Me.Screen6HideList)
        Me.Screens.Controls.Add(Me.Screen5HideList)
        Me.Screens.Controls.Add(Me.Screen4HideList)
        Me.Screens.Controls.Add(Me.Screen3HideList)
        Me.Screens.Controls.Add(Me.Screen2HideList)
        Me.Screens.Controls.Add(Me.Screen0Example)
        Me.Screens.Controls.Add(Me.Screen1Example)
        Me.Screens.Name = "Screens"
        Me.Screens.AutoScroll = True
        Me.Screens.Padding = New System.Windows.Forms.Padding(3)
        Me.Screens.TabIndex = 17
        Me.Screens.Text = "Screens"
        Me.Screens.UseVisualStyleBackColor = True
        '
        'Fuel
        '
        Me.Fuel.Controls.Add(Me.CustomFuelLabel)
        Me.Fuel.Controls.Add(Me.CustomFuelList)
        Me.Fuel.Controls.Add(Me.PresetFuel)
        Me.Fuel.Controls.Add(Me.FuelTable0Label)
        Me.Fuel.Controls.Add(Me.FuelTable0List)
        Me.Fuel.Controls.Add(Me.FuelTable40Label)
        Me.Fuel.Controls.Add(Me.FuelTable40List)
        Me.Fuel.Controls.Add(Me.FuelTable30Label)
        Me.Fuel.Controls.Add(Me.FuelTable30List)
        Me.Fuel.Controls.Add(Me.FuelTable20Label)
        Me.Fuel.Controls.Add(Me.FuelTable20List)
        Me.Fuel.Controls.Add(Me.FuelTable10Label)
        Me.Fuel.Controls.Add(Me.FuelTable10List)
        Me.Fuel.Controls.Add(Me.FuelTable100Label)
        Me.Fuel.Controls.Add(Me.FuelTable100List)
        Me.Fuel.Controls.Add(Me.FuelTable90Label)
        Me.Fuel.Controls.Add(Me.FuelTable90List)
        Me.Fuel.Controls.Add(Me.FuelTable80Label)
        Me.Fuel.Controls.Add(Me.FuelTable80List)
        Me.Fuel.Controls.Add(Me.FuelTable70Label)
        Me.Fuel.Controls.Add(Me.FuelTable70List)
        Me.Fuel.Controls.Add(Me.FuelTable60Label)
        Me.Fuel.Controls.Add(Me.FuelTable60List)
        Me.Fuel.Controls.Add(Me.FuelTable50Label)
        Me.Fuel.Controls.Add(Me.FuelTable50List)
        Me.Fuel.Controls.Add(Me.UseFuelLabel)
        Me.Fuel.Controls.Add(Me.UseFuelList)
        Me.Fuel.Name = "Fuel"
        Me.Fuel.AutoScroll = True
        Me.Fuel.Padding = New System.Windows.Forms.Padding(3)
        Me.Fuel.TabIndex = 20
        Me.Fuel.Text = "Fuel"
        Me.Fuel.UseVisualStyleBackColor = True
        '
        'Screen2List
        '
        Me.Screen2List.Location = New System.Drawing.Point(210, 96)
        Me.Screen2List.Name = "Screen2List"
        Me.Screen2List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen3List
        '
        Me.Screen3List.Location = New System.Drawing.Point(210, 129)
        Me.Screen3List.Name = "Screen3List"
        Me.Screen3List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen4List
        '
        Me.Screen4List.Location = New System.Drawing.Point(210, 162)
        Me.Screen4List.Name = "Screen4List"
        Me.Screen4List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen5List
        '
        Me.Screen5List.Location = New System.Drawing.Point(210, 195)
        Me.Screen5List.Name = "Screen5List"
        Me.Screen5List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen6List
        '
        Me.Screen6List.Location = New System.Drawing.Point(210, 228)
        Me.Screen6List.Name = "Screen6List"
        Me.Screen6List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen7List
        '
        Me.Screen7List.Location = New System.Drawing.Point(210, 261)
        Me.Screen7List.Name = "Screen7List"
        Me.Screen7List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen0List
        '
        Me.Screen0List.Location = New System.Drawing.Point(210, 30)
        Me.Screen0List.Name = "Screen0List"
        Me.Screen0List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen1List
        '
        Me.Screen1List.Location = New System.Drawing.Point(210, 63)
        Me.Screen1List.Name = "Screen1List"
        Me.Screen1List.Size = New System.Drawing.Size(150, 21)
        '
        'CreatedONLabel
        '
        Me.CreatedONLabel.Location = New System.Drawing.Point(5, 230)
        Me.CreatedONLabel.Name = "CreatedONLabel"
        Me.CreatedONLabel.Size = New System.Drawing.Size(230, 20)
        Me.CreatedONLabel.Text = "Created ON"
        '
        'CreatedONList
        '
        Me.CreatedONList.Location = New System.Drawing.Point(250, 228)
        Me.CreatedONList.Name = "CreatedONList"
        Me.CreatedONList.Size = New System.Drawing.Size(180, 21)
        '
        'PowerModeLabel
        '
        Me.PowerModeLabel.Location = New System.Drawing.Point(5, 593)
        Me.PowerModeLabel.Name = "PowerModeLabel"
        Me.PowerModeLabel.Size = New System.Drawing.Size(230, 20)
        Me.PowerModeLabel.Text = "Power Mode"
        '
        'PowerModeList
        '
        Me.PowerModeList.Location = New System.Drawing.Point(250, 591)
        Me.PowerModeList.Name = "PowerModeList"
        Me.PowerModeList.Size = New System.Drawing.Size(180, 21)
        '
        'AutoAmpsModeLabel
        '
        Me.AutoAmpsModeLabel.Location = New System.Drawing.Point(5, 131)
        Me.AutoAmpsModeLabel.Name = "AutoAmpsModeLabel"
        Me.AutoAmpsModeLabel.Size = New System.Drawing.Size(230, 20)
        Me.AutoAmpsModeLabel.Text = "Auto Amps Mode"
        '
        'AutoAmpsModeList
        '
        Me.AutoAmpsModeList.Location = New System.Drawing.Point(250, 129)
        Me.AutoAmpsModeList.Name = "AutoAmpsModeList"
        Me.AutoAmpsModeList.Size = New System.Drawing.Size(180, 21)
        '
        'Safety
        '
        Me.Safety.Controls.Add(Me.SafetyChgStopList)
        Me.Safety.Controls.Add(Me.SafetyChgStopLabel)
        Me.Safety.Controls.Add(Me.SafetyChgDiffLabel)
        Me.Safety.Controls.Add(Me.SafetyChgDiffList)
        Me.Safety.Controls.Add(Me.LowVoltRestoreALabel)
        Me.Safety.Controls.Add(Me.LowVoltRestoreAList)
        Me.Safety.Controls.Add(Me.LowVoltRestoreLabel)
        Me.Safety.Controls.Add(Me.LowVoltRestoreList)
        Me.Safety.Controls.Add(Me.SafetyChgAmpsList)
        Me.Safety.Controls.Add(Me.SafetyChgAmpsLabel)
        Me.Safety.Controls.Add(Me.PresetSafety)
        Me.Safety.Controls.Add(Me.SafetyChgMaxLabel)
        Me.Safety.Controls.Add(Me.SafetyChgMaxList)
        Me.Safety.Controls.Add(Me.LowVoltTimeLabel)
        Me.Safety.Controls.Add(Me.LowVoltTimeList)
        Me.Safety.Name = "Safety"
        Me.Safety.AutoScroll = True
        Me.Safety.Padding = New System.Windows.Forms.Padding(3)
        Me.Safety.TabIndex = 21
        Me.Safety.Text = "Safety"
        Me.Safety.UseVisualStyleBackColor = True
        '
        'CellDetectMaxVLabel
        '
        Me.CellDetectMaxVLabel.Location = New System.Drawing.Point(5, 65)
        Me.CellDetectMaxVLabel.Name = "CellDetectMaxVLabel"
        Me.CellDetectMaxVLabel.Size = New System.Drawing.Size(230, 20)
        Me.CellDetectMaxVLabel.Text = "Cell Detect Max V"
        '
        'CellDetectMaxVList
        '
        Me.CellDetectMaxVList.Location = New System.Drawing.Point(250, 63)
        Me.CellDetectMaxVList.Name = "CellDetectMaxVList"
        Me.CellDetectMaxVList.Size = New System.Drawing.Size(180, 21)
        '
        'DischargeModeLabel
        '
        Me.DischargeModeLabel.Location = New System.Drawing.Point(5, 98)
        Me.DischargeModeLabel.Name = "DischargeModeLabel"
        Me.DischargeModeLabel.Size = New System.Drawing.Size(230, 20)
        Me.DischargeModeLabel.Text = "Discharge Mode"
        '
        'DischargeModeList
        '
        Me.DischargeModeList.Location = New System.Drawing.Point(250, 96)
        Me.DischargeModeList.Name = "DischargeModeList"
        Me.DischargeModeList.Size = New System.Drawing.Size(180, 21)
        '
        'BeepAtLabel
        '
        Me.BeepAtLabel.Location = New System.Drawing.Point(5, 329)
        Me.BeepAtLabel.Name = "BeepAtLabel"
        Me.BeepAtLabel.Size = New System.Drawing.Size(230, 20)
        Me.BeepAtLabel.Text = "Beep At"
        '
        'BeepAtList
        '
        Me.BeepAtList.Location = New System.Drawing.Point(250, 327)
        Me.BeepAtList.Name = "BeepAtList"
        Me.BeepAtList.Size = New System.Drawing.Size(180, 21)
        '
        'UnbalCellLimitLabel
        '
        Me.UnbalCellLimitLabel.Location = New System.Drawing.Point(5, 362)
        Me.UnbalCellLimitLabel.Name = "UnbalCellLimitLabel"
        Me.UnbalCellLimitLabel.Size = New System.Drawing.Size(230, 20)
        Me.UnbalCellLimitLabel.Text = "Unbal Cell Limit"
        '
        'UnbalCellLimitList
        '
        Me.UnbalCellLimitList.Location = New System.Drawing.Point(250, 360)
        Me.UnbalCellLimitList.Name = "UnbalCellLimitList"
        Me.UnbalCellLimitList.Size = New System.Drawing.Size(180, 21)
        '
        'CellOverVoltageLabel
        '
        Me.CellOverVoltageLabel.Location = New System.Drawing.Point(5, 428)
        Me.CellOverVoltageLabel.Name = "CellOverVoltageLabel"
        Me.CellOverVoltageLabel.Size = New System.Drawing.Size(230, 20)
        Me.CellOverVoltageLabel.Text = "Cell Over Voltage"
        '
        'CellOverVoltageList
        '
        Me.CellOverVoltageList.Location = New System.Drawing.Point(250, 426)
        Me.CellOverVoltageList.Name = "CellOverVoltageList"
        Me.CellOverVoltageList.Size = New System.Drawing.Size(180, 21)
        '
        'BalanceCSETLabel
        '
        Me.BalanceCSETLabel.Location = New System.Drawing.Point(5, 164)
        Me.BalanceCSETLabel.Name = "BalanceCSETLabel"
        Me.BalanceCSETLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalanceCSETLabel.Text = "Balance CSET"
        '
        'BalanceCSETList
        '
        Me.BalanceCSETList.Location = New System.Drawing.Point(250, 162)
        Me.BalanceCSETList.Name = "BalanceCSETList"
        Me.BalanceCSETList.Size = New System.Drawing.Size(180, 21)
        '
        'BalanceSpeed16xLabel
        '
        Me.BalanceSpeed16xLabel.Location = New System.Drawing.Point(5, 197)
        Me.BalanceSpeed16xLabel.Name = "BalanceSpeed16xLabel"
        Me.BalanceSpeed16xLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalanceSpeed16xLabel.Text = "Balance Speed16x"
        '
        'BalanceSpeed16xList
        '
        Me.BalanceSpeed16xList.Location = New System.Drawing.Point(250, 195)
        Me.BalanceSpeed16xList.Name = "BalanceSpeed16xList"
        Me.BalanceSpeed16xList.Size = New System.Drawing.Size(180, 21)
        '
        'LowVoltRestoreALabel
        '
        Me.LowVoltRestoreALabel.Location = New System.Drawing.Point(5, 197)
        Me.LowVoltRestoreALabel.Name = "LowVoltRestoreALabel"
        Me.LowVoltRestoreALabel.Size = New System.Drawing.Size(230, 20)
        Me.LowVoltRestoreALabel.Text = "Low Volt Restore A"
        '
        'LowVoltRestoreAList
        '
        Me.LowVoltRestoreAList.Location = New System.Drawing.Point(250, 195)
        Me.LowVoltRestoreAList.Name = "LowVoltRestoreAList"
        Me.LowVoltRestoreAList.Size = New System.Drawing.Size(180, 21)
        '
        'LowVoltRestoreLabel
        '
        Me.LowVoltRestoreLabel.Location = New System.Drawing.Point(5, 164)
        Me.LowVoltRestoreLabel.Name = "LowVoltRestoreLabel"
        Me.LowVoltRestoreLabel.Size = New System.Drawing.Size(230, 20)
        Me.LowVoltRestoreLabel.Text = "Low Volt Restore"
        '
        'LowVoltRestoreList
        '
        Me.LowVoltRestoreList.Location = New System.Drawing.Point(250, 162)
        Me.LowVoltRestoreList.Name = "LowVoltRestoreList"
        Me.LowVoltRestoreList.Size = New System.Drawing.Size(180, 21)
        '
        'SafetyChgAmpsList
        '
        Me.SafetyChgAmpsList.Location = New System.Drawing.Point(250, 96)
        Me.SafetyChgAmpsList.Name = "SafetyChgAmpsList"
        Me.SafetyChgAmpsList.Size = New System.Drawing.Size(180, 21)
        '
        'SafetyChgAmpsLabel
        '
        Me.SafetyChgAmpsLabel.Location = New System.Drawing.Point(5, 98)
        Me.SafetyChgAmpsLabel.Name = "SafetyChgAmpsLabel"
        Me.SafetyChgAmpsLabel.Size = New System.Drawing.Size(230, 20)
        Me.SafetyChgAmpsLabel.Text = "Safety Chg Amps"
        '
        'Port1OPEN
        '
        Me.Port1OPEN.Location = New System.Drawing.Point(195, 594)
        Me.Port1OPEN.Name = "Port1OPEN"
        Me.Port1OPEN.Size = New System.Drawing.Size(120, 20)
        '
        'Preset1Chem
        '
        Me.Preset1Chem.Location = New System.Drawing.Point(172, 24)
        Me.Preset1Chem.Name = "Preset1Chem"
        Me.Preset1Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT5ShowList
        '
        Me.PresetT5ShowList.Location = New System.Drawing.Point(172, 1705)
        Me.PresetT5ShowList.Name = "PresetT5ShowList"
        Me.PresetT5ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT5ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'Preset8Chem
        '
        Me.Preset8Chem.Location = New System.Drawing.Point(172, 409)
        Me.Preset8Chem.Name = "Preset8Chem"
        Me.Preset8Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset2Chem
        '
        Me.Preset2Chem.Location = New System.Drawing.Point(172, 79)
        Me.Preset2Chem.Name = "Preset2Chem"
        Me.Preset2Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset3Chem
        '
        Me.Preset3Chem.Location = New System.Drawing.Point(172, 134)
        Me.Preset3Chem.Name = "Preset3Chem"
        Me.Preset3Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset4Chem
        '
        Me.Preset4Chem.Location = New System.Drawing.Point(172, 189)
        Me.Preset4Chem.Name = "Preset4Chem"
        Me.Preset4Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset5Chem
        '
        Me.Preset5Chem.Location = New System.Drawing.Point(172, 244)
        Me.Preset5Chem.Name = "Preset5Chem"
        Me.Preset5Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset6Chem
        '
        Me.Preset6Chem.Location = New System.Drawing.Point(172, 299)
        Me.Preset6Chem.Name = "Preset6Chem"
        Me.Preset6Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset7Chem
        '
        Me.Preset7Chem.Location = New System.Drawing.Point(172, 354)
        Me.Preset7Chem.Name = "Preset7Chem"
        Me.Preset7Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT4Chem
        '
        Me.PresetT4Chem.Location = New System.Drawing.Point(172, 1674)
        Me.PresetT4Chem.Name = "PresetT4Chem"
        Me.PresetT4Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset9Chem
        '
        Me.Preset9Chem.Location = New System.Drawing.Point(172, 464)
        Me.Preset9Chem.Name = "Preset9Chem"
        Me.Preset9Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset10Chem
        '
        Me.Preset10Chem.Location = New System.Drawing.Point(172, 519)
        Me.Preset10Chem.Name = "Preset10Chem"
        Me.Preset10Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset11Chem
        '
        Me.Preset11Chem.Location = New System.Drawing.Point(172, 574)
        Me.Preset11Chem.Name = "Preset11Chem"
        Me.Preset11Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset12Chem
        '
        Me.Preset12Chem.Location = New System.Drawing.Point(172, 629)
        Me.Preset12Chem.Name = "Preset12Chem"
        Me.Preset12Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset13Chem
        '
        Me.Preset13Chem.Location = New System.Drawing.Point(172, 684)
        Me.Preset13Chem.Name = "Preset13Chem"
        Me.Preset13Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset14Chem
        '
        Me.Preset14Chem.Location = New System.Drawing.Point(172, 739)
        Me.Preset14Chem.Name = "Preset14Chem"
        Me.Preset14Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset15Chem
        '
        Me.Preset15Chem.Location = New System.Drawing.Point(172, 794)
        Me.Preset15Chem.Name = "Preset15Chem"
        Me.Preset15Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset16Chem
        '
        Me.Preset16Chem.Location = New System.Drawing.Point(172, 849)
        Me.Preset16Chem.Name = "Preset16Chem"
        Me.Preset16Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset17Chem
        '
        Me.Preset17Chem.Location = New System.Drawing.Point(172, 904)
        Me.Preset17Chem.Name = "Preset17Chem"
        Me.Preset17Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset18Chem
        '
        Me.Preset18Chem.Location = New System.Drawing.Point(172, 959)
        Me.Preset18Chem.Name = "Preset18Chem"
        Me.Preset18Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset19Chem
        '
        Me.Preset19Chem.Location = New System.Drawing.Point(172, 1014)
        Me.Preset19Chem.Name = "Preset19Chem"
        Me.Preset19Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset20Chem
        '
        Me.Preset20Chem.Location = New System.Drawing.Point(172, 1069)
        Me.Preset20Chem.Name = "Preset20Chem"
        Me.Preset20Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset21Chem
        '
        Me.Preset21Chem.Location = New System.Drawing.Point(172, 1124)
        Me.Preset21Chem.Name = "Preset21Chem"
        Me.Preset21Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset22Chem
        '
        Me.Preset22Chem.Location = New System.Drawing.Point(172, 1179)
        Me.Preset22Chem.Name = "Preset22Chem"
        Me.Preset22Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset23Chem
        '
        Me.Preset23Chem.Location = New System.Drawing.Point(172, 1234)
        Me.Preset23Chem.Name = "Preset23Chem"
        Me.Preset23Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset24Chem
        '
        Me.Preset24Chem.Location = New System.Drawing.Point(172, 1289)
        Me.Preset24Chem.Name = "Preset24Chem"
        Me.Preset24Chem.Size = New System.Drawing.Size(60, 18)
        '
        'Preset25Chem
        '
        Me.Preset25Chem.Location = New System.Drawing.Point(172, 1344)
        Me.Preset25Chem.Name = "Preset25Chem"
        Me.Preset25Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT1Chem
        '
        Me.PresetT1Chem.Location = New System.Drawing.Point(172, 1509)
        Me.PresetT1Chem.Name = "PresetT1Chem"
        Me.PresetT1Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT2Chem
        '
        Me.PresetT2Chem.Location = New System.Drawing.Point(172, 1564)
        Me.PresetT2Chem.Name = "PresetT2Chem"
        Me.PresetT2Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT3Chem
        '
        Me.PresetT3Chem.Location = New System.Drawing.Point(172, 1619)
        Me.PresetT3Chem.Name = "PresetT3Chem"
        Me.PresetT3Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT5Chem
        '
        Me.PresetT5Chem.Location = New System.Drawing.Point(172, 1729)
        Me.PresetT5Chem.Name = "PresetT5Chem"
        Me.PresetT5Chem.Size = New System.Drawing.Size(60, 18)
        '
        'ChemistryLabel
        '
        Me.ChemistryLabel.Location = New System.Drawing.Point(5, 32)
        Me.ChemistryLabel.Name = "ChemistryLabel"
        Me.ChemistryLabel.Size = New System.Drawing.Size(230, 20)
        Me.ChemistryLabel.Text = "Chemistry"
        '
        'ChemistryList
        '
        Me.ChemistryList.Location = New System.Drawing.Point(250, 30)
        Me.ChemistryList.Name = "ChemistryList"
        Me.ChemistryList.Size = New System.Drawing.Size(180, 21)
        '
        'PresetGeneral
        '
        Me.PresetGeneral.Location = New System.Drawing.Point(5, 5)
        Me.PresetGeneral.Name = "PresetGeneral"
        Me.PresetGeneral.Size = New System.Drawing.Size(400, 20)
        Me.PresetGeneral.Text = "General Properties"
        '
        'PresetDetection
        '
        Me.PresetDetection.Location = New System.Drawing.Point(5, 5)
        Me.PresetDetection.Name = "PresetDetection"
        Me.PresetDetection.Size = New System.Drawing.Size(400, 20)
        Me.PresetDetection.Text = "Detection Properties"
        '
        'PresetCharge
        '
        Me.PresetCharge.Location = New System.Drawing.Point(5, 5)
        Me.PresetCharge.Name = "PresetCharge"
        Me.PresetCharge.Size = New System.Drawing.Size(400, 20)
        Me.PresetCharge.Text = "Charge Properties"
        '
        'PresetBalance
        '
        Me.PresetBalance.Location = New System.Drawing.Point(5, 5)
        Me.PresetBalance.Name = "PresetBalance"
        Me.PresetBalance.Size = New System.Drawing.Size(400, 20)
        Me.PresetBalance.Text = "Balance Properties"
        '
        'PresetTermination
        '
        Me.PresetTermination.Location = New System.Drawing.Point(5, 5)
        Me.PresetTermination.Name = "PresetTermination"
        Me.PresetTermination.Size = New System.Drawing.Size(400, 20)
        Me.PresetTermination.Text = "Termination Properties"
        '
        'PresetDischarge
        '
        Me.PresetDischarge.Location = New System.Drawing.Point(5, 5)
        Me.PresetDischarge.Name = "PresetDischarge"
        Me.PresetDischarge.Size = New System.Drawing.Size(400, 20)
        Me.PresetDischarge.Text = "Discharge Properties"
        '
        'PresetScreens
        '
        Me.PresetScreens.Location = New System.Drawing.Point(5, 5)
        Me.PresetScreens.Name = "PresetScreens"
        Me.PresetScreens.Size = New System.Drawing.Size(400, 20)
        Me.PresetScreens.Text = "Screens Properties"
        '
        'PresetFuel
        '
        Me.PresetFuel.Location = New System.Drawing.Point(5, 5)
        Me.PresetFuel.Name = "PresetFuel"
        Me.PresetFuel.Size = New System.Drawing.Size(400, 20)
        Me.PresetFuel.Text = "Fuel Properties"
        '
        'PresetSafety
        '
        Me.PresetSafety.Location = New System.Drawing.Point(5, 5)
        Me.PresetSafety.Name = "PresetSafety"
        Me.PresetSafety.Size = New System.Drawing.Size(400, 20)
        Me.PresetSafety.Text = "Safety Properties"
        '
        'NiCdDetectionLabel
        '
        Me.NiCdDetectionLabel.Location = New System.Drawing.Point(5, 131)
        Me.NiCdDetectionLabel.Name = "NiCdDetectionLabel"
        Me.NiCdDetectionLabel.Size = New System.Drawing.Size(230, 20)
        Me.NiCdDetectionLabel.Text = "Ni Cd Detection"
        '
        'NiCdDetectionList
        '
        Me.NiCdDetectionList.Location = New System.Drawing.Point(250, 129)
        Me.NiCdDetectionList.Name = "NiCdDetectionList"
        Me.NiCdDetectionList.Size = New System.Drawing.Size(180, 21)
        '
        'DschTimeOutLabel
        '
        Me.DschTimeOutLabel.Location = New System.Drawing.Point(5, 263)
        Me.DschTimeOutLabel.Name = "DschTimeOutLabel"
        Me.DschTimeOutLabel.Size = New System.Drawing.Size(230, 20)
        Me.DschTimeOutLabel.Text = "Dsch Time Out"
        '
        'DschTimeOutList
        '
        Me.DschTimeOutList.Location = New System.Drawing.Point(250, 261)
        Me.DschTimeOutList.Name = "DschTimeOutList"
        Me.DschTimeOutList.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable0Label
        '
        Me.FuelTable0Label.Location = New System.Drawing.Point(5, 98)
        Me.FuelTable0Label.Name = "FuelTable0Label"
        Me.FuelTable0Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable0Label.Text = "Fuel Table0"
        '
        'FuelTable0List
        '
        Me.FuelTable0List.Location = New System.Drawing.Point(250, 96)
        Me.FuelTable0List.Name = "FuelTable0List"
        Me.FuelTable0List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable40Label
        '
        Me.FuelTable40Label.Location = New System.Drawing.Point(5, 230)
        Me.FuelTable40Label.Name = "FuelTable40Label"
        Me.FuelTable40Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable40Label.Text = "Fuel Table40"
        '
        'FuelTable40List
        '
        Me.FuelTable40List.Location = New System.Drawing.Point(250, 228)
        Me.FuelTable40List.Name = "FuelTable40List"
        Me.FuelTable40List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable30Label
        '
        Me.FuelTable30Label.Location = New System.Drawing.Point(5, 197)
        Me.FuelTable30Label.Name = "FuelTable30Label"
        Me.FuelTable30Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable30Label.Text = "Fuel Table30"
        '
        'FuelTable30List
        '
        Me.FuelTable30List.Location = New System.Drawing.Point(250, 195)
        Me.FuelTable30List.Name = "FuelTable30List"
        Me.FuelTable30List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable20Label
        '
        Me.FuelTable20Label.Location = New System.Drawing.Point(5, 164)
        Me.FuelTable20Label.Name = "FuelTable20Label"
        Me.FuelTable20Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable20Label.Text = "Fuel Table20"
        '
        'FuelTable20List
        '
        Me.FuelTable20List.Location = New System.Drawing.Point(250, 162)
        Me.FuelTable20List.Name = "FuelTable20List"
        Me.FuelTable20List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable10Label
        '
        Me.FuelTable10Label.Location = New System.Drawing.Point(5, 131)
        Me.FuelTable10Label.Name = "FuelTable10Label"
        Me.FuelTable10Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable10Label.Text = "Fuel Table10"
        '
        'FuelTable10List
        '
        Me.FuelTable10List.Location = New System.Drawing.Point(250, 129)
        Me.FuelTable10List.Name = "FuelTable10List"
        Me.FuelTable10List.Size = New System.Drawing.Size(180, 21)
        '
        'ChgOffsetLabel
        '
        Me.ChgOffsetLabel.Location = New System.Drawing.Point(5, 263)
        Me.ChgOffsetLabel.Name = "ChgOffsetLabel"
        Me.ChgOffsetLabel.Size = New System.Drawing.Size(230, 20)
        Me.ChgOffsetLabel.Text = "Chg Offset"
        '
        'ChgOffsetList
        '
        Me.ChgOffsetList.Location = New System.Drawing.Point(250, 261)
        Me.ChgOffsetList.Name = "ChgOffsetList"
        Me.ChgOffsetList.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable100Label
        '
        Me.FuelTable100Label.Location = New System.Drawing.Point(5, 428)
        Me.FuelTable100Label.Name = "FuelTable100Label"
        Me.FuelTable100Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable100Label.Text = "Fuel Table100"
        '
        'FuelTable100List
        '
        Me.FuelTable100List.Location = New System.Drawing.Point(250, 426)
        Me.FuelTable100List.Name = "FuelTable100List"
        Me.FuelTable100List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable90Label
        '
        Me.FuelTable90Label.Location = New System.Drawing.Point(5, 395)
        Me.FuelTable90Label.Name = "FuelTable90Label"
        Me.FuelTable90Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable90Label.Text = "Fuel Table90"
        '
        'FuelTable90List
        '
        Me.FuelTable90List.Location = New System.Drawing.Point(250, 393)
        Me.FuelTable90List.Name = "FuelTable90List"
        Me.FuelTable90List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable80Label
        '
        Me.FuelTable80Label.Location = New System.Drawing.Point(5, 362)
        Me.FuelTable80Label.Name = "FuelTable80Label"
        Me.FuelTable80Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable80Label.Text = "Fuel Table80"
        '
        'FuelTable80List
        '
        Me.FuelTable80List.Location = New System.Drawing.Point(250, 360)
        Me.FuelTable80List.Name = "FuelTable80List"
        Me.FuelTable80List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable70Label
        '
        Me.FuelTable70Label.Location = New System.Drawing.Point(5, 329)
        Me.FuelTable70Label.Name = "FuelTable70Label"
        Me.FuelTable70Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable70Label.Text = "Fuel Table70"
        '
        'FuelTable70List
        '
        Me.FuelTable70List.Location = New System.Drawing.Point(250, 327)
        Me.FuelTable70List.Name = "FuelTable70List"
        Me.FuelTable70List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable60Label
        '
        Me.FuelTable60Label.Location = New System.Drawing.Point(5, 296)
        Me.FuelTable60Label.Name = "FuelTable60Label"
        Me.FuelTable60Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable60Label.Text = "Fuel Table60"
        '
        'FuelTable60List
        '
        Me.FuelTable60List.Location = New System.Drawing.Point(250, 294)
        Me.FuelTable60List.Name = "FuelTable60List"
        Me.FuelTable60List.Size = New System.Drawing.Size(180, 21)
        '
        'FuelTable50Label
        '
        Me.FuelTable50Label.Location = New System.Drawing.Point(5, 263)
        Me.FuelTable50Label.Name = "FuelTable50Label"
        Me.FuelTable50Label.Size = New System.Drawing.Size(230, 20)
        Me.FuelTable50Label.Text = "Fuel Table50"
        '
        'FuelTable50List
        '
        Me.FuelTable50List.Location = New System.Drawing.Point(250, 261)
        Me.FuelTable50List.Name = "FuelTable50List"
        Me.FuelTable50List.Size = New System.Drawing.Size(180, 21)
        '
        'BalChargeLabel
        '
        Me.BalChargeLabel.Location = New System.Drawing.Point(5, 230)
        Me.BalChargeLabel.Name = "BalChargeLabel"
        Me.BalChargeLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalChargeLabel.Text = "Bal Charge"
        '
        'BalChargeList
        '
        Me.BalChargeList.Location = New System.Drawing.Point(250, 228)
        Me.BalChargeList.Name = "BalChargeList"
        Me.BalChargeList.Size = New System.Drawing.Size(180, 21)
        '
        'BalDeadBandLabel
        '
        Me.BalDeadBandLabel.Location = New System.Drawing.Point(5, 296)
        Me.BalDeadBandLabel.Name = "BalDeadBandLabel"
        Me.BalDeadBandLabel.Size = New System.Drawing.Size(230, 20)
        Me.BalDeadBandLabel.Text = "Bal Dead Band"
        '
        'BalDeadBandList
        '
        Me.BalDeadBandList.Location = New System.Drawing.Point(250, 294)
        Me.BalDeadBandList.Name = "BalDeadBandList"
        Me.BalDeadBandList.Size = New System.Drawing.Size(180, 21)
        '
        'VGain2PList
        '
        Me.VGain2PList.Location = New System.Drawing.Point(250, 459)
        Me.VGain2PList.Name = "VGain2PList"
        Me.VGain2PList.Size = New System.Drawing.Size(180, 21)
        '
        'VGain2PLabel
        '
        Me.VGain2PLabel.Location = New System.Drawing.Point(5, 461)
        Me.VGain2PLabel.Name = "VGain2PLabel"
        Me.VGain2PLabel.Size = New System.Drawing.Size(230, 20)
        Me.VGain2PLabel.Text = "V Gain2 P"
        '
        'PresetNumT5
        '
        Me.PresetNumT5.Location = New System.Drawing.Point(3, 1707)
        Me.PresetNumT5.Name = "PresetNumT5"
        Me.PresetNumT5.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT5.Text = "T5"
        '
        'PresetNumT4
        '
        Me.PresetNumT4.Location = New System.Drawing.Point(3, 1652)
        Me.PresetNumT4.Name = "PresetNumT4"
        Me.PresetNumT4.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT4.Text = "T4"
        '
        'PresetNumT3
        '
        Me.PresetNumT3.Location = New System.Drawing.Point(3, 1597)
        Me.PresetNumT3.Name = "PresetNumT3"
        Me.PresetNumT3.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT3.Text = "T3"
        '
        'PresetNumT2
        '
        Me.PresetNumT2.Location = New System.Drawing.Point(3, 1542)
        Me.PresetNumT2.Name = "PresetNumT2"
        Me.PresetNumT2.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT2.Text = "T2"
        '
        'PresetNumT20
        '
        Me.PresetNumT20.Location = New System.Drawing.Point(3, 2532)
        Me.PresetNumT20.Name = "PresetNumT20"
        Me.PresetNumT20.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT20.Text = "T20"
        '
        'PresetNumT19
        '
        Me.PresetNumT19.Location = New System.Drawing.Point(3, 2477)
        Me.PresetNumT19.Name = "PresetNumT19"
        Me.PresetNumT19.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT19.Text = "T19"
        '
        'PresetNumT18
        '
        Me.PresetNumT18.Location = New System.Drawing.Point(3, 2422)
        Me.PresetNumT18.Name = "PresetNumT18"
        Me.PresetNumT18.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT18.Text = "T18"
        '
        'PresetNumT17
        '
        Me.PresetNumT17.Location = New System.Drawing.Point(3, 2367)
        Me.PresetNumT17.Name = "PresetNumT17"
        Me.PresetNumT17.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT17.Text = "T17"
        '
        'PresetT20ShowList
        '
        Me.PresetT20ShowList.Location = New System.Drawing.Point(172, 2530)
        Me.PresetT20ShowList.Name = "PresetT20ShowList"
        Me.PresetT20ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT20ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT19ShowList
        '
        Me.PresetT19ShowList.Location = New System.Drawing.Point(172, 2475)
        Me.PresetT19ShowList.Name = "PresetT19ShowList"
        Me.PresetT19ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT19ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT18ShowList
        '
        Me.PresetT18ShowList.Location = New System.Drawing.Point(172, 2420)
        Me.PresetT18ShowList.Name = "PresetT18ShowList"
        Me.PresetT18ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT18ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT17ShowList
        '
        Me.PresetT17ShowList.Location = New System.Drawing.Point(172, 2365)
        Me.PresetT17ShowList.Name = "PresetT17ShowList"
        Me.PresetT17ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT17ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT20NameL1
        '
        Me.PresetT20NameL1.Location = New System.Drawing.Point(38, 2530)
        Me.PresetT20NameL1.Name = "PresetT20NameL1"
        Me.PresetT20NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT19NameL1
        '
        Me.PresetT19NameL1.Location = New System.Drawing.Point(38, 2475)
        Me.PresetT19NameL1.Name = "PresetT19NameL1"
        Me.PresetT19NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT18NameL1
        '
        Me.PresetT18NameL1.Location = New System.Drawing.Point(38, 2420)
        Me.PresetT18NameL1.Name = "PresetT18NameL1"
        Me.PresetT18NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT17NameL1
        '
        Me.PresetT17NameL1.Location = New System.Drawing.Point(38, 2365)
        Me.PresetT17NameL1.Name = "PresetT17NameL1"
        Me.PresetT17NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT17Chem
        '
        Me.PresetT17Chem.Location = New System.Drawing.Point(172, 2389)
        Me.PresetT17Chem.Name = "PresetT17Chem"
        Me.PresetT17Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT18Chem
        '
        Me.PresetT18Chem.Location = New System.Drawing.Point(172, 2444)
        Me.PresetT18Chem.Name = "PresetT18Chem"
        Me.PresetT18Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT19Chem
        '
        Me.PresetT19Chem.Location = New System.Drawing.Point(172, 2499)
        Me.PresetT19Chem.Name = "PresetT19Chem"
        Me.PresetT19Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT20Chem
        '
        Me.PresetT20Chem.Location = New System.Drawing.Point(172, 2554)
        Me.PresetT20Chem.Name = "PresetT20Chem"
        Me.PresetT20Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT16
        '
        Me.PresetNumT16.Location = New System.Drawing.Point(3, 2312)
        Me.PresetNumT16.Name = "PresetNumT16"
        Me.PresetNumT16.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT16.Text = "T16"
        '
        'PresetT16ShowList
        '
        Me.PresetT16ShowList.Location = New System.Drawing.Point(172, 2310)
        Me.PresetT16ShowList.Name = "PresetT16ShowList"
        Me.PresetT16ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT16ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT16NameL1
        '
        Me.PresetT16NameL1.Location = New System.Drawing.Point(38, 2310)
        Me.PresetT16NameL1.Name = "PresetT16NameL1"
        Me.PresetT16NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNumT15
        '
        Me.PresetNumT15.Location = New System.Drawing.Point(3, 2257)
        Me.PresetNumT15.Name = "PresetNumT15"
        Me.PresetNumT15.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT15.Text = "T15"
        '
        'PresetNumT14
        '
        Me.PresetNumT14.Location = New System.Drawing.Point(3, 2202)
        Me.PresetNumT14.Name = "PresetNumT14"
        Me.PresetNumT14.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT14.Text = "T14"
        '
        'PresetNumT13
        '
        Me.PresetNumT13.Location = New System.Drawing.Point(3, 2147)
        Me.PresetNumT13.Name = "PresetNumT13"
        Me.PresetNumT13.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT13.Text = "T13"
        '
        'PresetNumT12
        '
        Me.PresetNumT12.Location = New System.Drawing.Point(3, 2092)
        Me.PresetNumT12.Name = "PresetNumT12"
        Me.PresetNumT12.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT12.Text = "T12"
        '
        'PresetT15ShowList
        '
        Me.PresetT15ShowList.Location = New System.Drawing.Point(172, 2255)
        Me.PresetT15ShowList.Name = "PresetT15ShowList"
        Me.PresetT15ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT15ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT14ShowList
        '
        Me.PresetT14ShowList.Location = New System.Drawing.Point(172, 2200)
        Me.PresetT14ShowList.Name = "PresetT14ShowList"
        Me.PresetT14ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT14ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT13ShowList
        '
        Me.PresetT13ShowList.Location = New System.Drawing.Point(172, 2145)
        Me.PresetT13ShowList.Name = "PresetT13ShowList"
        Me.PresetT13ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT13ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT12ShowList
        '
        Me.PresetT12ShowList.Location = New System.Drawing.Point(172, 2090)
        Me.PresetT12ShowList.Name = "PresetT12ShowList"
        Me.PresetT12ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT12ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT15NameL1
        '
        Me.PresetT15NameL1.Location = New System.Drawing.Point(38, 2255)
        Me.PresetT15NameL1.Name = "PresetT15NameL1"
        Me.PresetT15NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT14NameL1
        '
        Me.PresetT14NameL1.Location = New System.Drawing.Point(38, 2200)
        Me.PresetT14NameL1.Name = "PresetT14NameL1"
        Me.PresetT14NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT13NameL1
        '
        Me.PresetT13NameL1.Location = New System.Drawing.Point(38, 2145)
        Me.PresetT13NameL1.Name = "PresetT13NameL1"
        Me.PresetT13NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT12NameL1
        '
        Me.PresetT12NameL1.Location = New System.Drawing.Point(38, 2090)
        Me.PresetT12NameL1.Name = "PresetT12NameL1"
        Me.PresetT12NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT12Chem
        '
        Me.PresetT12Chem.Location = New System.Drawing.Point(172, 2114)
        Me.PresetT12Chem.Name = "PresetT12Chem"
        Me.PresetT12Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT13Chem
        '
        Me.PresetT13Chem.Location = New System.Drawing.Point(172, 2169)
        Me.PresetT13Chem.Name = "PresetT13Chem"
        Me.PresetT13Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT14Chem
        '
        Me.PresetT14Chem.Location = New System.Drawing.Point(172, 2224)
        Me.PresetT14Chem.Name = "PresetT14Chem"
        Me.PresetT14Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT15Chem
        '
        Me.PresetT15Chem.Location = New System.Drawing.Point(172, 2279)
        Me.PresetT15Chem.Name = "PresetT15Chem"
        Me.PresetT15Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT11
        '
        Me.PresetNumT11.Location = New System.Drawing.Point(3, 2037)
        Me.PresetNumT11.Name = "PresetNumT11"
        Me.PresetNumT11.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT11.Text = "T11"
        '
        'PresetT11ShowList
        '
        Me.PresetT11ShowList.Location = New System.Drawing.Point(172, 2035)
        Me.PresetT11ShowList.Name = "PresetT11ShowList"
        Me.PresetT11ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT11ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT11NameL1
        '
        Me.PresetT11NameL1.Location = New System.Drawing.Point(38, 2035)
        Me.PresetT11NameL1.Name = "PresetT11NameL1"
        Me.PresetT11NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNumT10
        '
        Me.PresetNumT10.Location = New System.Drawing.Point(3, 1982)
        Me.PresetNumT10.Name = "PresetNumT10"
        Me.PresetNumT10.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT10.Text = "T10"
        '
        'PresetNumT9
        '
        Me.PresetNumT9.Location = New System.Drawing.Point(3, 1927)
        Me.PresetNumT9.Name = "PresetNumT9"
        Me.PresetNumT9.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT9.Text = "T9"
        '
        'Screen9Example
        '
        Me.Screen9Example.Location = New System.Drawing.Point(40, 327)
        Me.Screen9Example.Name = "Screen9Example"
        Me.Screen9Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen8Example
        '
        Me.Screen8Example.Location = New System.Drawing.Point(40, 294)
        Me.Screen8Example.Name = "Screen8Example"
        Me.Screen8Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen7Example
        '
        Me.Screen7Example.Location = New System.Drawing.Point(40, 261)
        Me.Screen7Example.Name = "Screen7Example"
        Me.Screen7Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen6Example
        '
        Me.Screen6Example.Location = New System.Drawing.Point(40, 228)
        Me.Screen6Example.Name = "Screen6Example"
        Me.Screen6Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen5Example
        '
        Me.Screen5Example.Location = New System.Drawing.Point(40, 195)
        Me.Screen5Example.Name = "Screen5Example"
        Me.Screen5Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen4Example
        '
        Me.Screen4Example.Location = New System.Drawing.Point(40, 162)
        Me.Screen4Example.Name = "Screen4Example"
        Me.Screen4Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen3Example
        '
        Me.Screen3Example.Location = New System.Drawing.Point(40, 129)
        Me.Screen3Example.Name = "Screen3Example"
        Me.Screen3Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen2Example
        '
        Me.Screen2Example.Location = New System.Drawing.Point(40, 96)
        Me.Screen2Example.Name = "Screen2Example"
        Me.Screen2Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen9HideList
        '
        Me.Screen9HideList.Location = New System.Drawing.Point(370, 327)
        Me.Screen9HideList.Name = "Screen9HideList"
        Me.Screen9HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen9List
        '
        Me.Screen9List.Location = New System.Drawing.Point(210, 327)
        Me.Screen9List.Name = "Screen9List"
        Me.Screen9List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen8HideList
        '
        Me.Screen8HideList.Location = New System.Drawing.Point(370, 294)
        Me.Screen8HideList.Name = "Screen8HideList"
        Me.Screen8HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen8List
        '
        Me.Screen8List.Location = New System.Drawing.Point(210, 294)
        Me.Screen8List.Name = "Screen8List"
        Me.Screen8List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen10Example
        '
        Me.Screen10Example.Location = New System.Drawing.Point(40, 360)
        Me.Screen10Example.Name = "Screen10Example"
        Me.Screen10Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen10HideList
        '
        Me.Screen10HideList.Location = New System.Drawing.Point(370, 360)
        Me.Screen10HideList.Name = "Screen10HideList"
        Me.Screen10HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen10List
        '
        Me.Screen10List.Location = New System.Drawing.Point(210, 360)
        Me.Screen10List.Name = "Screen10List"
        Me.Screen10List.Size = New System.Drawing.Size(150, 21)
        '
        'Screen11Example
        '
        Me.Screen11Example.Location = New System.Drawing.Point(40, 393)
        Me.Screen11Example.Name = "Screen11Example"
        Me.Screen11Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen11HideList
        '
        Me.Screen11HideList.Location = New System.Drawing.Point(370, 393)
        Me.Screen11HideList.Name = "Screen11HideList"
        Me.Screen11HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen11List
        '
        Me.Screen11List.Location = New System.Drawing.Point(210, 393)
        Me.Screen11List.Name = "Screen11List"
        Me.Screen11List.Size = New System.Drawing.Size(150, 21)
        '
        'AutoTrickleLabel
        '
        Me.AutoTrickleLabel.Location = New System.Drawing.Point(5, 428)
        Me.AutoTrickleLabel.Name = "AutoTrickleLabel"
        Me.AutoTrickleLabel.Size = New System.Drawing.Size(230, 20)
        Me.AutoTrickleLabel.Text = "Auto Trickle"
        '
        'AutoTrickleList
        '
        Me.AutoTrickleList.Location = New System.Drawing.Point(250, 426)
        Me.AutoTrickleList.Name = "AutoTrickleList"
        Me.AutoTrickleList.Size = New System.Drawing.Size(180, 21)
        '
        'Screen0Number
        '
        Me.Screen0Number.Location = New System.Drawing.Point(5, 32)
        Me.Screen0Number.Name = "Screen0Number"
        Me.Screen0Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen0Number.Text = "0"
        '
        'Screen11Number
        '
        Me.Screen11Number.Location = New System.Drawing.Point(5, 395)
        Me.Screen11Number.Name = "Screen11Number"
        Me.Screen11Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen11Number.Text = "11"
        '
        'Screen10Number
        '
        Me.Screen10Number.Location = New System.Drawing.Point(5, 362)
        Me.Screen10Number.Name = "Screen10Number"
        Me.Screen10Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen10Number.Text = "10"
        '
        'Screen9Number
        '
        Me.Screen9Number.Location = New System.Drawing.Point(5, 329)
        Me.Screen9Number.Name = "Screen9Number"
        Me.Screen9Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen9Number.Text = "9"
        '
        'Screen8Number
        '
        Me.Screen8Number.Location = New System.Drawing.Point(5, 296)
        Me.Screen8Number.Name = "Screen8Number"
        Me.Screen8Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen8Number.Text = "8"
        '
        'Screen7Number
        '
        Me.Screen7Number.Location = New System.Drawing.Point(5, 263)
        Me.Screen7Number.Name = "Screen7Number"
        Me.Screen7Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen7Number.Text = "7"
        '
        'Screen6Number
        '
        Me.Screen6Number.Location = New System.Drawing.Point(5, 230)
        Me.Screen6Number.Name = "Screen6Number"
        Me.Screen6Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen6Number.Text = "6"
        '
        'Screen5Number
        '
        Me.Screen5Number.Location = New System.Drawing.Point(5, 197)
        Me.Screen5Number.Name = "Screen5Number"
        Me.Screen5Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen5Number.Text = "5"
        '
        'Screen4Number
        '
        Me.Screen4Number.Location = New System.Drawing.Point(5, 164)
        Me.Screen4Number.Name = "Screen4Number"
        Me.Screen4Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen4Number.Text = "4"
        '
        'Screen3Number
        '
        Me.Screen3Number.Location = New System.Drawing.Point(5, 131)
        Me.Screen3Number.Name = "Screen3Number"
        Me.Screen3Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen3Number.Text = "3"
        '
        'Screen2Number
        '
        Me.Screen2Number.Location = New System.Drawing.Point(5, 98)
        Me.Screen2Number.Name = "Screen2Number"
        Me.Screen2Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen2Number.Text = "2"
        '
        'Screen1Number
        '
        Me.Screen1Number.Location = New System.Drawing.Point(5, 65)
        Me.Screen1Number.Name = "Screen1Number"
        Me.Screen1Number.Size = New System.Drawing.Size(30, 20)
        Me.Screen1Number.Text = "1"
        '
        'Properties
        '
        Me.Properties.Controls.Add(Me.PresetProperties)
        Me.Properties.Name = "Properties"
        Me.Properties.AutoScroll = True
        Me.Properties.Padding = New System.Windows.Forms.Padding(3)
        Me.Properties.TabIndex = 22
        Me.Properties.Text = "Properties"
        Me.Properties.UseVisualStyleBackColor = True
        '
        'PresetProperties
        '
        Me.PresetProperties.Location = New System.Drawing.Point(5, 5)
        Me.PresetProperties.Name = "PresetProperties"
        Me.PresetProperties.Size = New System.Drawing.Size(400, 20)
        Me.PresetProperties.Text = "Properties"
        '
        'ScrollSPD
        '
        Me.ScrollSPD.Location = New System.Drawing.Point(5, 269)
        Me.ScrollSPD.Name = "ScrollSPD"
        Me.ScrollSPD.Size = New System.Drawing.Size(118, 21)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(5, 293)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(236, 20)
        '
        'PresetNumT8
        '
        Me.PresetNumT8.Location = New System.Drawing.Point(3, 1872)
        Me.PresetNumT8.Name = "PresetNumT8"
        Me.PresetNumT8.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT8.Text = "T8"
        '
        'PresetNumT7
        '
        Me.PresetNumT7.Location = New System.Drawing.Point(3, 1817)
        Me.PresetNumT7.Name = "PresetNumT7"
        Me.PresetNumT7.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT7.Text = "T7"
        '
        'PresetT10ShowList
        '
        Me.PresetT10ShowList.Location = New System.Drawing.Point(172, 1980)
        Me.PresetT10ShowList.Name = "PresetT10ShowList"
        Me.PresetT10ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT10ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT9ShowList
        '
        Me.PresetT9ShowList.Location = New System.Drawing.Point(172, 1925)
        Me.PresetT9ShowList.Name = "PresetT9ShowList"
        Me.PresetT9ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT9ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT8ShowList
        '
        Me.PresetT8ShowList.Location = New System.Drawing.Point(172, 1870)
        Me.PresetT8ShowList.Name = "PresetT8ShowList"
        Me.PresetT8ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT8ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT7ShowList
        '
        Me.PresetT7ShowList.Location = New System.Drawing.Point(172, 1815)
        Me.PresetT7ShowList.Name = "PresetT7ShowList"
        Me.PresetT7ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT7ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT10NameL1
        '
        Me.PresetT10NameL1.Location = New System.Drawing.Point(38, 1980)
        Me.PresetT10NameL1.Name = "PresetT10NameL1"
        Me.PresetT10NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT9NameL1
        '
        Me.PresetT9NameL1.Location = New System.Drawing.Point(38, 1925)
        Me.PresetT9NameL1.Name = "PresetT9NameL1"
        Me.PresetT9NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT8NameL1
        '
        Me.PresetT8NameL1.Location = New System.Drawing.Point(38, 1870)
        Me.PresetT8NameL1.Name = "PresetT8NameL1"
        Me.PresetT8NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT7NameL1
        '
        Me.PresetT7NameL1.Location = New System.Drawing.Point(38, 1815)
        Me.PresetT7NameL1.Name = "PresetT7NameL1"
        Me.PresetT7NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT7Chem
        '
        Me.PresetT7Chem.Location = New System.Drawing.Point(172, 1839)
        Me.PresetT7Chem.Name = "PresetT7Chem"
        Me.PresetT7Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT8Chem
        '
        Me.PresetT8Chem.Location = New System.Drawing.Point(172, 1894)
        Me.PresetT8Chem.Name = "PresetT8Chem"
        Me.PresetT8Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT9Chem
        '
        Me.PresetT9Chem.Location = New System.Drawing.Point(172, 1949)
        Me.PresetT9Chem.Name = "PresetT9Chem"
        Me.PresetT9Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT10Chem
        '
        Me.PresetT10Chem.Location = New System.Drawing.Point(172, 2004)
        Me.PresetT10Chem.Name = "PresetT10Chem"
        Me.PresetT10Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT6
        '
        Me.PresetNumT6.Location = New System.Drawing.Point(3, 1762)
        Me.PresetNumT6.Name = "PresetNumT6"
        Me.PresetNumT6.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT6.Text = "T6"
        '
        'PresetT6ShowList
        '
        Me.PresetT6ShowList.Location = New System.Drawing.Point(172, 1760)
        Me.PresetT6ShowList.Name = "PresetT6ShowList"
        Me.PresetT6ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT6ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT6NameL1
        '
        Me.PresetT6NameL1.Location = New System.Drawing.Point(38, 1760)
        Me.PresetT6NameL1.Name = "PresetT6NameL1"
        Me.PresetT6NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'Preset1NameL2
        '
        Me.Preset1NameL2.Location = New System.Drawing.Point(38, 23)
        Me.Preset1NameL2.Name = "Preset1NameL2"
        Me.Preset1NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset2NameL2
        '
        Me.Preset2NameL2.Location = New System.Drawing.Point(38, 78)
        Me.Preset2NameL2.Name = "Preset2NameL2"
        Me.Preset2NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset3NameL2
        '
        Me.Preset3NameL2.Location = New System.Drawing.Point(38, 133)
        Me.Preset3NameL2.Name = "Preset3NameL2"
        Me.Preset3NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset4NameL2
        '
        Me.Preset4NameL2.Location = New System.Drawing.Point(38, 188)
        Me.Preset4NameL2.Name = "Preset4NameL2"
        Me.Preset4NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset5NameL2
        '
        Me.Preset5NameL2.Location = New System.Drawing.Point(38, 243)
        Me.Preset5NameL2.Name = "Preset5NameL2"
        Me.Preset5NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset18NameL2
        '
        Me.Preset18NameL2.Location = New System.Drawing.Point(38, 958)
        Me.Preset18NameL2.Name = "Preset18NameL2"
        Me.Preset18NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset17NameL2
        '
        Me.Preset17NameL2.Location = New System.Drawing.Point(38, 903)
        Me.Preset17NameL2.Name = "Preset17NameL2"
        Me.Preset17NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset16NameL2
        '
        Me.Preset16NameL2.Location = New System.Drawing.Point(38, 848)
        Me.Preset16NameL2.Name = "Preset16NameL2"
        Me.Preset16NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset10NameL2
        '
        Me.Preset10NameL2.Location = New System.Drawing.Point(38, 518)
        Me.Preset10NameL2.Name = "Preset10NameL2"
        Me.Preset10NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset9NameL2
        '
        Me.Preset9NameL2.Location = New System.Drawing.Point(38, 463)
        Me.Preset9NameL2.Name = "Preset9NameL2"
        Me.Preset9NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset8NameL2
        '
        Me.Preset8NameL2.Location = New System.Drawing.Point(38, 408)
        Me.Preset8NameL2.Name = "Preset8NameL2"
        Me.Preset8NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset7NameL2
        '
        Me.Preset7NameL2.Location = New System.Drawing.Point(38, 353)
        Me.Preset7NameL2.Name = "Preset7NameL2"
        Me.Preset7NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset6NameL2
        '
        Me.Preset6NameL2.Location = New System.Drawing.Point(38, 298)
        Me.Preset6NameL2.Name = "Preset6NameL2"
        Me.Preset6NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset15NameL2
        '
        Me.Preset15NameL2.Location = New System.Drawing.Point(38, 793)
        Me.Preset15NameL2.Name = "Preset15NameL2"
        Me.Preset15NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'StoreChgDschLabel
        '
        Me.StoreChgDschLabel.Location = New System.Drawing.Point(5, 362)
        Me.StoreChgDschLabel.Name = "StoreChgDschLabel"
        Me.StoreChgDschLabel.Size = New System.Drawing.Size(230, 20)
        Me.StoreChgDschLabel.Text = "Store Chg Dsch"
        '
        'StoreChgDschList
        '
        Me.StoreChgDschList.Location = New System.Drawing.Point(250, 360)
        Me.StoreChgDschList.Name = "StoreChgDschList"
        Me.StoreChgDschList.Size = New System.Drawing.Size(180, 21)
        '
        'PresetT15NameL2
        '
        Me.PresetT15NameL2.Location = New System.Drawing.Point(38, 2278)
        Me.PresetT15NameL2.Name = "PresetT15NameL2"
        Me.PresetT15NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT14NameL2
        '
        Me.PresetT14NameL2.Location = New System.Drawing.Point(38, 2223)
        Me.PresetT14NameL2.Name = "PresetT14NameL2"
        Me.PresetT14NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT13NameL2
        '
        Me.PresetT13NameL2.Location = New System.Drawing.Point(38, 2168)
        Me.PresetT13NameL2.Name = "PresetT13NameL2"
        Me.PresetT13NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT12NameL2
        '
        Me.PresetT12NameL2.Location = New System.Drawing.Point(38, 2113)
        Me.PresetT12NameL2.Name = "PresetT12NameL2"
        Me.PresetT12NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT11NameL2
        '
        Me.PresetT11NameL2.Location = New System.Drawing.Point(38, 2058)
        Me.PresetT11NameL2.Name = "PresetT11NameL2"
        Me.PresetT11NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT10NameL2
        '
        Me.PresetT10NameL2.Location = New System.Drawing.Point(38, 2003)
        Me.PresetT10NameL2.Name = "PresetT10NameL2"
        Me.PresetT10NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT9NameL2
        '
        Me.PresetT9NameL2.Location = New System.Drawing.Point(38, 1948)
        Me.PresetT9NameL2.Name = "PresetT9NameL2"
        Me.PresetT9NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT8NameL2
        '
        Me.PresetT8NameL2.Location = New System.Drawing.Point(38, 1893)
        Me.PresetT8NameL2.Name = "PresetT8NameL2"
        Me.PresetT8NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT7NameL2
        '
        Me.PresetT7NameL2.Location = New System.Drawing.Point(38, 1838)
        Me.PresetT7NameL2.Name = "PresetT7NameL2"
        Me.PresetT7NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT6NameL2
        '
        Me.PresetT6NameL2.Location = New System.Drawing.Point(38, 1783)
        Me.PresetT6NameL2.Name = "PresetT6NameL2"
        Me.PresetT6NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT5NameL2
        '
        Me.PresetT5NameL2.Location = New System.Drawing.Point(38, 1728)
        Me.PresetT5NameL2.Name = "PresetT5NameL2"
        Me.PresetT5NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT4NameL2
        '
        Me.PresetT4NameL2.Location = New System.Drawing.Point(38, 1673)
        Me.PresetT4NameL2.Name = "PresetT4NameL2"
        Me.PresetT4NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT3NameL2
        '
        Me.PresetT3NameL2.Location = New System.Drawing.Point(38, 1618)
        Me.PresetT3NameL2.Name = "PresetT3NameL2"
        Me.PresetT3NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT2NameL2
        '
        Me.PresetT2NameL2.Location = New System.Drawing.Point(38, 1563)
        Me.PresetT2NameL2.Name = "PresetT2NameL2"
        Me.PresetT2NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT1NameL2
        '
        Me.PresetT1NameL2.Location = New System.Drawing.Point(38, 1508)
        Me.PresetT1NameL2.Name = "PresetT1NameL2"
        Me.PresetT1NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT19NameL2
        '
        Me.PresetT19NameL2.Location = New System.Drawing.Point(38, 2498)
        Me.PresetT19NameL2.Name = "PresetT19NameL2"
        Me.PresetT19NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT18NameL2
        '
        Me.PresetT18NameL2.Location = New System.Drawing.Point(38, 2443)
        Me.PresetT18NameL2.Name = "PresetT18NameL2"
        Me.PresetT18NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT17NameL2
        '
        Me.PresetT17NameL2.Location = New System.Drawing.Point(38, 2388)
        Me.PresetT17NameL2.Name = "PresetT17NameL2"
        Me.PresetT17NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT16NameL2
        '
        Me.PresetT16NameL2.Location = New System.Drawing.Point(38, 2333)
        Me.PresetT16NameL2.Name = "PresetT16NameL2"
        Me.PresetT16NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT20NameL2
        '
        Me.PresetT20NameL2.Location = New System.Drawing.Point(38, 2553)
        Me.PresetT20NameL2.Name = "PresetT20NameL2"
        Me.PresetT20NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset1Break
        '
        Me.Preset1Break.Location = New System.Drawing.Point(0, 50)
        Me.Preset1Break.Name = "Preset1Break"
        Me.Preset1Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset1Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset3Break
        '
        Me.Preset3Break.Location = New System.Drawing.Point(0, 160)
        Me.Preset3Break.Name = "Preset3Break"
        Me.Preset3Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset3Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset2Break
        '
        Me.Preset2Break.Location = New System.Drawing.Point(0, 105)
        Me.Preset2Break.Name = "Preset2Break"
        Me.Preset2Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset2Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset17Break
        '
        Me.Preset17Break.Location = New System.Drawing.Point(0, 930)
        Me.Preset17Break.Name = "Preset17Break"
        Me.Preset17Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset17Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset5Break
        '
        Me.Preset5Break.Location = New System.Drawing.Point(0, 270)
        Me.Preset5Break.Name = "Preset5Break"
        Me.Preset5Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset5Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset4Break
        '
        Me.Preset4Break.Location = New System.Drawing.Point(0, 215)
        Me.Preset4Break.Name = "Preset4Break"
        Me.Preset4Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset4Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset6Break
        '
        Me.Preset6Break.Location = New System.Drawing.Point(0, 325)
        Me.Preset6Break.Name = "Preset6Break"
        Me.Preset6Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset6Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset7Break
        '
        Me.Preset7Break.Location = New System.Drawing.Point(0, 380)
        Me.Preset7Break.Name = "Preset7Break"
        Me.Preset7Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset7Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset8Break
        '
        Me.Preset8Break.Location = New System.Drawing.Point(0, 435)
        Me.Preset8Break.Name = "Preset8Break"
        Me.Preset8Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset8Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset9Break
        '
        Me.Preset9Break.Location = New System.Drawing.Point(0, 490)
        Me.Preset9Break.Name = "Preset9Break"
        Me.Preset9Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset9Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset10Break
        '
        Me.Preset10Break.Location = New System.Drawing.Point(0, 545)
        Me.Preset10Break.Name = "Preset10Break"
        Me.Preset10Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset10Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset11Break
        '
        Me.Preset11Break.Location = New System.Drawing.Point(0, 600)
        Me.Preset11Break.Name = "Preset11Break"
        Me.Preset11Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset11Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset12Break
        '
        Me.Preset12Break.Location = New System.Drawing.Point(0, 655)
        Me.Preset12Break.Name = "Preset12Break"
        Me.Preset12Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset12Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset13Break
        '
        Me.Preset13Break.Location = New System.Drawing.Point(0, 710)
        Me.Preset13Break.Name = "Preset13Break"
        Me.Preset13Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset13Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset14Break
        '
        Me.Preset14Break.Location = New System.Drawing.Point(0, 765)
        Me.Preset14Break.Name = "Preset14Break"
        Me.Preset14Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset14Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset15Break
        '
        Me.Preset15Break.Location = New System.Drawing.Point(0, 820)
        Me.Preset15Break.Name = "Preset15Break"
        Me.Preset15Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset15Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset16Break
        '
        Me.Preset16Break.Location = New System.Drawing.Point(0, 875)
        Me.Preset16Break.Name = "Preset16Break"
        Me.Preset16Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset16Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT6Break
        '
        Me.PresetT6Break.Location = New System.Drawing.Point(0, 1810)
        Me.PresetT6Break.Name = "PresetT6Break"
        Me.PresetT6Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT6Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset18Break
        '
        Me.Preset18Break.Location = New System.Drawing.Point(0, 985)
        Me.Preset18Break.Name = "Preset18Break"
        Me.Preset18Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset18Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset19Break
        '
        Me.Preset19Break.Location = New System.Drawing.Point(0, 1040)
        Me.Preset19Break.Name = "Preset19Break"
        Me.Preset19Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset19Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset20Break
        '
        Me.Preset20Break.Location = New System.Drawing.Point(0, 1095)
        Me.Preset20Break.Name = "Preset20Break"
        Me.Preset20Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset20Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset21Break
        '
        Me.Preset21Break.Location = New System.Drawing.Point(0, 1150)
        Me.Preset21Break.Name = "Preset21Break"
        Me.Preset21Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset21Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset22Break
        '
        Me.Preset22Break.Location = New System.Drawing.Point(0, 1205)
        Me.Preset22Break.Name = "Preset22Break"
        Me.Preset22Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset22Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset23Break
        '
        Me.Preset23Break.Location = New System.Drawing.Point(0, 1260)
        Me.Preset23Break.Name = "Preset23Break"
        Me.Preset23Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset23Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset24Break
        '
        Me.Preset24Break.Location = New System.Drawing.Point(0, 1315)
        Me.Preset24Break.Name = "Preset24Break"
        Me.Preset24Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset24Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset25Break
        '
        Me.Preset25Break.Location = New System.Drawing.Point(0, 1370)
        Me.Preset25Break.Name = "Preset25Break"
        Me.Preset25Break.Size = New System.Drawing.Size(232, 2)
        Me.Preset25Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT2Break
        '
        Me.PresetT2Break.Location = New System.Drawing.Point(0, 1590)
        Me.PresetT2Break.Name = "PresetT2Break"
        Me.PresetT2Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT2Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT1Break
        '
        Me.PresetT1Break.Location = New System.Drawing.Point(0, 1535)
        Me.PresetT1Break.Name = "PresetT1Break"
        Me.PresetT1Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT1Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT3Break
        '
        Me.PresetT3Break.Location = New System.Drawing.Point(0, 1645)
        Me.PresetT3Break.Name = "PresetT3Break"
        Me.PresetT3Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT3Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT4Break
        '
        Me.PresetT4Break.Location = New System.Drawing.Point(0, 1700)
        Me.PresetT4Break.Name = "PresetT4Break"
        Me.PresetT4Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT4Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT5Break
        '
        Me.PresetT5Break.Location = New System.Drawing.Point(0, 1755)
        Me.PresetT5Break.Name = "PresetT5Break"
        Me.PresetT5Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT5Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT7Break
        '
        Me.PresetT7Break.Location = New System.Drawing.Point(0, 1865)
        Me.PresetT7Break.Name = "PresetT7Break"
        Me.PresetT7Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT7Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT8Break
        '
        Me.PresetT8Break.Location = New System.Drawing.Point(0, 1920)
        Me.PresetT8Break.Name = "PresetT8Break"
        Me.PresetT8Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT8Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT9Break
        '
        Me.PresetT9Break.Location = New System.Drawing.Point(0, 1975)
        Me.PresetT9Break.Name = "PresetT9Break"
        Me.PresetT9Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT9Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT10Break
        '
        Me.PresetT10Break.Location = New System.Drawing.Point(0, 2030)
        Me.PresetT10Break.Name = "PresetT10Break"
        Me.PresetT10Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT10Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT11Break
        '
        Me.PresetT11Break.Location = New System.Drawing.Point(0, 2085)
        Me.PresetT11Break.Name = "PresetT11Break"
        Me.PresetT11Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT11Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT13Break
        '
        Me.PresetT13Break.Location = New System.Drawing.Point(0, 2195)
        Me.PresetT13Break.Name = "PresetT13Break"
        Me.PresetT13Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT13Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT12Break
        '
        Me.PresetT12Break.Location = New System.Drawing.Point(0, 2140)
        Me.PresetT12Break.Name = "PresetT12Break"
        Me.PresetT12Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT12Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT14Break
        '
        Me.PresetT14Break.Location = New System.Drawing.Point(0, 2250)
        Me.PresetT14Break.Name = "PresetT14Break"
        Me.PresetT14Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT14Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT15Break
        '
        Me.PresetT15Break.Location = New System.Drawing.Point(0, 2305)
        Me.PresetT15Break.Name = "PresetT15Break"
        Me.PresetT15Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT15Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT16Break
        '
        Me.PresetT16Break.Location = New System.Drawing.Point(0, 2360)
        Me.PresetT16Break.Name = "PresetT16Break"
        Me.PresetT16Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT16Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Preset14NameL2
        '
        Me.Preset14NameL2.Location = New System.Drawing.Point(38, 738)
        Me.Preset14NameL2.Name = "Preset14NameL2"
        Me.Preset14NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset13NameL2
        '
        Me.Preset13NameL2.Location = New System.Drawing.Point(38, 683)
        Me.Preset13NameL2.Name = "Preset13NameL2"
        Me.Preset13NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset12NameL2
        '
        Me.Preset12NameL2.Location = New System.Drawing.Point(38, 628)
        Me.Preset12NameL2.Name = "Preset12NameL2"
        Me.Preset12NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset11NameL2
        '
        Me.Preset11NameL2.Location = New System.Drawing.Point(38, 573)
        Me.Preset11NameL2.Name = "Preset11NameL2"
        Me.Preset11NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset20NameL2
        '
        Me.Preset20NameL2.Location = New System.Drawing.Point(38, 1068)
        Me.Preset20NameL2.Name = "Preset20NameL2"
        Me.Preset20NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset19NameL2
        '
        Me.Preset19NameL2.Location = New System.Drawing.Point(38, 1013)
        Me.Preset19NameL2.Name = "Preset19NameL2"
        Me.Preset19NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset25NameL2
        '
        Me.Preset25NameL2.Location = New System.Drawing.Point(38, 1343)
        Me.Preset25NameL2.Name = "Preset25NameL2"
        Me.Preset25NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset24NameL2
        '
        Me.Preset24NameL2.Location = New System.Drawing.Point(38, 1288)
        Me.Preset24NameL2.Name = "Preset24NameL2"
        Me.Preset24NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset23NameL2
        '
        Me.Preset23NameL2.Location = New System.Drawing.Point(38, 1233)
        Me.Preset23NameL2.Name = "Preset23NameL2"
        Me.Preset23NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset22NameL2
        '
        Me.Preset22NameL2.Location = New System.Drawing.Point(38, 1178)
        Me.Preset22NameL2.Name = "Preset22NameL2"
        Me.Preset22NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'Preset21NameL2
        '
        Me.Preset21NameL2.Location = New System.Drawing.Point(38, 1123)
        Me.Preset21NameL2.Name = "Preset21NameL2"
        Me.Preset21NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT6Chem
        '
        Me.PresetT6Chem.Location = New System.Drawing.Point(172, 1784)
        Me.PresetT6Chem.Name = "PresetT6Chem"
        Me.PresetT6Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT11Chem
        '
        Me.PresetT11Chem.Location = New System.Drawing.Point(172, 2059)
        Me.PresetT11Chem.Name = "PresetT11Chem"
        Me.PresetT11Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT16Chem
        '
        Me.PresetT16Chem.Location = New System.Drawing.Point(172, 2334)
        Me.PresetT16Chem.Name = "PresetT16Chem"
        Me.PresetT16Chem.Size = New System.Drawing.Size(60, 18)
        '
        'ChecksumLabel
        '
        Me.ChecksumLabel.Location = New System.Drawing.Point(5, 296)
        Me.ChecksumLabel.Name = "ChecksumLabel"
        Me.ChecksumLabel.Size = New System.Drawing.Size(230, 20)
        Me.ChecksumLabel.Text = "Checksum"
        '
        'ChecksumList
        '
        Me.ChecksumList.Location = New System.Drawing.Point(250, 294)
        Me.ChecksumList.Name = "ChecksumList"
        Me.ChecksumList.Size = New System.Drawing.Size(180, 21)
        '
        'VerifyChecksums
        '
        Me.VerifyChecksums.Location = New System.Drawing.Point(129, 480)
        Me.VerifyChecksums.Name = "VerifyChecksums"
        Me.VerifyChecksums.Size = New System.Drawing.Size(118, 23)
        Me.VerifyChecksums.Text = "Verify Checksums"
        Me.VerifyChecksums.UseVisualStyleBackColor = True
        '
        'FLOPS
        '
        Me.FLOPS.Location = New System.Drawing.Point(377, 480)
        Me.FLOPS.Name = "FLOPS"
        Me.FLOPS.Size = New System.Drawing.Size(118, 23)
        Me.FLOPS.Text = "FLOPS"
        Me.FLOPS.UseVisualStyleBackColor = True
        '
        'RequireBalanceDoneLabel
        '
        Me.RequireBalanceDoneLabel.Location = New System.Drawing.Point(5, 329)
        Me.RequireBalanceDoneLabel.Name = "RequireBalanceDoneLabel"
        Me.RequireBalanceDoneLabel.Size = New System.Drawing.Size(230, 20)
        Me.RequireBalanceDoneLabel.Text = "Require Balance Done"
        '
        'RequireBalanceDoneList
        '
        Me.RequireBalanceDoneList.Location = New System.Drawing.Point(250, 327)
        Me.RequireBalanceDoneList.Name = "RequireBalanceDoneList"
        Me.RequireBalanceDoneList.Size = New System.Drawing.Size(180, 21)
        '
        'VerifyCellsMinutesLabel
        '
        Me.VerifyCellsMinutesLabel.Location = New System.Drawing.Point(5, 197)
        Me.VerifyCellsMinutesLabel.Name = "VerifyCellsMinutesLabel"
        Me.VerifyCellsMinutesLabel.Size = New System.Drawing.Size(230, 20)
        Me.VerifyCellsMinutesLabel.Text = "Verify Cells Minutes"
        '
        'VerifyCellsMinutesList
        '
        Me.VerifyCellsMinutesList.Location = New System.Drawing.Point(250, 195)
        Me.VerifyCellsMinutesList.Name = "VerifyCellsMinutesList"
        Me.VerifyCellsMinutesList.Size = New System.Drawing.Size(180, 21)
        '
        'StopCellsChangeList
        '
        Me.StopCellsChangeList.Location = New System.Drawing.Point(250, 228)
        Me.StopCellsChangeList.Name = "StopCellsChangeList"
        Me.StopCellsChangeList.Size = New System.Drawing.Size(180, 21)
        '
        'StopCellsChangeLabel
        '
        Me.StopCellsChangeLabel.Location = New System.Drawing.Point(5, 230)
        Me.StopCellsChangeLabel.Name = "StopCellsChangeLabel"
        Me.StopCellsChangeLabel.Size = New System.Drawing.Size(230, 20)
        Me.StopCellsChangeLabel.Text = "Stop Cells Change"
        '
        'ChgTimeOutLabel
        '
        Me.ChgTimeOutLabel.Location = New System.Drawing.Point(5, 296)
        Me.ChgTimeOutLabel.Name = "ChgTimeOutLabel"
        Me.ChgTimeOutLabel.Size = New System.Drawing.Size(230, 20)
        Me.ChgTimeOutLabel.Text = "Chg Time Out"
        '
        'ChgTimeOutList
        '
        Me.ChgTimeOutList.Location = New System.Drawing.Point(250, 294)
        Me.ChgTimeOutList.Name = "ChgTimeOutList"
        Me.ChgTimeOutList.Size = New System.Drawing.Size(180, 21)
        '
        'TrickleTimeoutLabel
        '
        Me.TrickleTimeoutLabel.Location = New System.Drawing.Point(5, 461)
        Me.TrickleTimeoutLabel.Name = "TrickleTimeoutLabel"
        Me.TrickleTimeoutLabel.Size = New System.Drawing.Size(230, 20)
        Me.TrickleTimeoutLabel.Text = "Trickle Timeout"
        '
        'TrickleTimeoutList
        '
        Me.TrickleTimeoutList.Location = New System.Drawing.Point(250, 459)
        Me.TrickleTimeoutList.Name = "TrickleTimeoutList"
        Me.TrickleTimeoutList.Size = New System.Drawing.Size(180, 21)
        '
        'TrickleCurrentLabel
        '
        Me.TrickleCurrentLabel.Location = New System.Drawing.Point(5, 362)
        Me.TrickleCurrentLabel.Name = "TrickleCurrentLabel"
        Me.TrickleCurrentLabel.Size = New System.Drawing.Size(230, 20)
        Me.TrickleCurrentLabel.Text = "Trickle Current"
        '
        'TrickleCurrentList
        '
        Me.TrickleCurrentList.Location = New System.Drawing.Point(250, 360)
        Me.TrickleCurrentList.Name = "TrickleCurrentList"
        Me.TrickleCurrentList.Size = New System.Drawing.Size(180, 21)
        '
        'TrickleOnlyLabel
        '
        Me.TrickleOnlyLabel.Location = New System.Drawing.Point(5, 395)
        Me.TrickleOnlyLabel.Name = "TrickleOnlyLabel"
        Me.TrickleOnlyLabel.Size = New System.Drawing.Size(230, 20)
        Me.TrickleOnlyLabel.Text = "Trickle Only"
        '
        'TrickleOnlyList
        '
        Me.TrickleOnlyList.Location = New System.Drawing.Point(250, 393)
        Me.TrickleOnlyList.Name = "TrickleOnlyList"
        Me.TrickleOnlyList.Size = New System.Drawing.Size(180, 21)
        '
        'TabErrors
        '
        Me.TabErrors.Controls.Add(Me.HelpErrors)
        Me.TabErrors.Controls.Add(Me.ErrorBox)
        Me.TabErrors.Name = "TabErrors"
        Me.TabErrors.AutoScroll = True
        Me.TabErrors.Padding = New System.Windows.Forms.Padding(3)
        Me.TabErrors.TabIndex = 7
        Me.TabErrors.Text = "Errors"
        Me.TabErrors.UseVisualStyleBackColor = True
        '
        'ResetBut
        '
        Me.ResetBut.Location = New System.Drawing.Point(755, 173)
        Me.ResetBut.Name = "ResetBut"
        Me.ResetBut.Size = New System.Drawing.Size(118, 23)
        Me.ResetBut.Text = "Reset"
        Me.ResetBut.UseVisualStyleBackColor = True
        '
        'BPPWM1
        '
        Me.BPPWM1.Location = New System.Drawing.Point(755, 197)
        Me.BPPWM1.Name = "BPPWM1"
        Me.BPPWM1.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'BP12But
        '
        Me.BP12But.Location = New System.Drawing.Point(755, 221)
        Me.BP12But.Name = "BP12But"
        Me.BP12But.Size = New System.Drawing.Size(118, 23)
        Me.BP12But.Text = "BP12"
        Me.BP12But.UseVisualStyleBackColor = True
        '
        'BP34But
        '
        Me.BP34But.Location = New System.Drawing.Point(755, 245)
        Me.BP34But.Name = "BP34But"
        Me.BP34But.Size = New System.Drawing.Size(118, 23)
        Me.BP34But.Text = "BP34"
        Me.BP34But.UseVisualStyleBackColor = True
        '
        'BPPWM3
        '
        Me.BPPWM3.Location = New System.Drawing.Point(755, 269)
        Me.BPPWM3.Name = "BPPWM3"
        Me.BPPWM3.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'BPPWM4
        '
        Me.BPPWM4.Location = New System.Drawing.Point(755, 293)
        Me.BPPWM4.Name = "BPPWM4"
        Me.BPPWM4.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'PWMBut
        '
        Me.PWMBut.Location = New System.Drawing.Point(755, 317)
        Me.PWMBut.Name = "PWMBut"
        Me.PWMBut.Size = New System.Drawing.Size(118, 23)
        Me.PWMBut.Text = "PWM"
        Me.PWMBut.UseVisualStyleBackColor = True
        '
        'FlagsBut
        '
        Me.FlagsBut.Location = New System.Drawing.Point(755, 341)
        Me.FlagsBut.Name = "FlagsBut"
        Me.FlagsBut.Size = New System.Drawing.Size(118, 23)
        Me.FlagsBut.Text = "Flags"
        Me.FlagsBut.UseVisualStyleBackColor = True
        '
        'PresetT40NameL1
        '
        Me.PresetT40NameL1.Location = New System.Drawing.Point(38, 3630)
        Me.PresetT40NameL1.Name = "PresetT40NameL1"
        Me.PresetT40NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT39NameL1
        '
        Me.PresetT39NameL1.Location = New System.Drawing.Point(38, 3575)
        Me.PresetT39NameL1.Name = "PresetT39NameL1"
        Me.PresetT39NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT39Chem
        '
        Me.PresetT39Chem.Location = New System.Drawing.Point(172, 3599)
        Me.PresetT39Chem.Name = "PresetT39Chem"
        Me.PresetT39Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT40Chem
        '
        Me.PresetT40Chem.Location = New System.Drawing.Point(172, 3654)
        Me.PresetT40Chem.Name = "PresetT40Chem"
        Me.PresetT40Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT40
        '
        Me.PresetNumT40.Location = New System.Drawing.Point(3, 3632)
        Me.PresetNumT40.Name = "PresetNumT40"
        Me.PresetNumT40.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT40.Text = "T40"
        '
        'PresetNumT39
        '
        Me.PresetNumT39.Location = New System.Drawing.Point(3, 3577)
        Me.PresetNumT39.Name = "PresetNumT39"
        Me.PresetNumT39.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT39.Text = "T39"
        '
        'PresetT40Break
        '
        Me.PresetT40Break.Location = New System.Drawing.Point(0, 3680)
        Me.PresetT40Break.Name = "PresetT40Break"
        Me.PresetT40Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT40Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT39Break
        '
        Me.PresetT39Break.Location = New System.Drawing.Point(0, 3625)
        Me.PresetT39Break.Name = "PresetT39Break"
        Me.PresetT39Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT39Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT38NameL2
        '
        Me.PresetT38NameL2.Location = New System.Drawing.Point(38, 3543)
        Me.PresetT38NameL2.Name = "PresetT38NameL2"
        Me.PresetT38NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT38ShowList
        '
        Me.PresetT38ShowList.Location = New System.Drawing.Point(172, 3520)
        Me.PresetT38ShowList.Name = "PresetT38ShowList"
        Me.PresetT38ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT38ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT38NameL1
        '
        Me.PresetT38NameL1.Location = New System.Drawing.Point(38, 3520)
        Me.PresetT38NameL1.Name = "PresetT38NameL1"
        Me.PresetT38NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT38Chem
        '
        Me.PresetT38Chem.Location = New System.Drawing.Point(172, 3544)
        Me.PresetT38Chem.Name = "PresetT38Chem"
        Me.PresetT38Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT38
        '
        Me.PresetNumT38.Location = New System.Drawing.Point(3, 3522)
        Me.PresetNumT38.Name = "PresetNumT38"
        Me.PresetNumT38.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT38.Text = "T38"
        '
        'PresetT38Break
        '
        Me.PresetT38Break.Location = New System.Drawing.Point(0, 3570)
        Me.PresetT38Break.Name = "PresetT38Break"
        Me.PresetT38Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT38Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT37NameL2
        '
        Me.PresetT37NameL2.Location = New System.Drawing.Point(38, 3488)
        Me.PresetT37NameL2.Name = "PresetT37NameL2"
        Me.PresetT37NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT37ShowList
        '
        Me.PresetT37ShowList.Location = New System.Drawing.Point(172, 3465)
        Me.PresetT37ShowList.Name = "PresetT37ShowList"
        Me.PresetT37ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT37ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT37NameL1
        '
        Me.PresetT37NameL1.Location = New System.Drawing.Point(38, 3465)
        Me.PresetT37NameL1.Name = "PresetT37NameL1"
        Me.PresetT37NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT37Chem
        '
        Me.PresetT37Chem.Location = New System.Drawing.Point(172, 3489)
        Me.PresetT37Chem.Name = "PresetT37Chem"
        Me.PresetT37Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT37
        '
        Me.PresetNumT37.Location = New System.Drawing.Point(3, 3467)
        Me.PresetNumT37.Name = "PresetNumT37"
        Me.PresetNumT37.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT37.Text = "T37"
        '
        'PresetT37Break
        '
        Me.PresetT37Break.Location = New System.Drawing.Point(0, 3515)
        Me.PresetT37Break.Name = "PresetT37Break"
        Me.PresetT37Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT37Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT36NameL2
        '
        Me.PresetT36NameL2.Location = New System.Drawing.Point(38, 3433)
        Me.PresetT36NameL2.Name = "PresetT36NameL2"
        Me.PresetT36NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT36ShowList
        '
        Me.PresetT36ShowList.Location = New System.Drawing.Point(172, 3410)
        Me.PresetT36ShowList.Name = "PresetT36ShowList"
        Me.PresetT36ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT36ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT36NameL1
        '
        Me.PresetT36NameL1.Location = New System.Drawing.Point(38, 3410)
        Me.PresetT36NameL1.Name = "PresetT36NameL1"
        Me.PresetT36NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT36Chem
        '
        Me.PresetT36Chem.Location = New System.Drawing.Point(172, 3434)
        Me.PresetT36Chem.Name = "PresetT36Chem"
        Me.PresetT36Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT36
        '
        Me.PresetNumT36.Location = New System.Drawing.Point(3, 3412)
        Me.PresetNumT36.Name = "PresetNumT36"
        Me.PresetNumT36.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT36.Text = "T36"
        '
        'PresetT36Break
        '
        Me.PresetT36Break.Location = New System.Drawing.Point(0, 3460)
        Me.PresetT36Break.Name = "PresetT36Break"
        Me.PresetT36Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT36Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT35NameL2
        '
        Me.PresetT35NameL2.Location = New System.Drawing.Point(38, 3378)
        Me.PresetT35NameL2.Name = "PresetT35NameL2"
        Me.PresetT35NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT34NameL2
        '
        Me.PresetT34NameL2.Location = New System.Drawing.Point(38, 3323)
        Me.PresetT34NameL2.Name = "PresetT34NameL2"
        Me.PresetT34NameL2.Size = New System.Drawing.Size(130, 18)
        '
        'PresetT35ShowList
        '
        Me.PresetT35ShowList.Location = New System.Drawing.Point(172, 3355)
        Me.PresetT35ShowList.Name = "PresetT35ShowList"
        Me.PresetT35ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT35ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'PresetT34ShowList
        '
        Me.PresetT34ShowList.Location = New System.Drawing.Point(172, 3300)
        Me.PresetT34ShowList.Name = "PresetT34ShowList"
        Me.PresetT34ShowList.Items.AddRange(New Object() {"Show", "Hide", "Clear"})
        Me.PresetT34ShowList.Size = New System.Drawing.Size(60, 21)
        '
        'CellsBut
        '
        Me.CellsBut.Location = New System.Drawing.Point(755, 365)
        Me.CellsBut.Name = "CellsBut"
        Me.CellsBut.Size = New System.Drawing.Size(118, 23)
        Me.CellsBut.Text = "Cells"
        Me.CellsBut.UseVisualStyleBackColor = True
        '
        'CheckBPEnable
        '
        Me.CheckBPEnable.Location = New System.Drawing.Point(755, 389)
        Me.CheckBPEnable.Name = "CheckBPEnable"
        Me.CheckBPEnable.Size = New System.Drawing.Size(236, 20)
        Me.CheckBPEnable.Text = "BP Enable"
        Me.CheckBPEnable.UseVisualStyleBackColor = True
        '
        'CheckChgEnable
        '
        Me.CheckChgEnable.Location = New System.Drawing.Point(755, 413)
        Me.CheckChgEnable.Name = "CheckChgEnable"
        Me.CheckChgEnable.Size = New System.Drawing.Size(236, 20)
        Me.CheckChgEnable.Text = "Chg Enable"
        Me.CheckChgEnable.UseVisualStyleBackColor = True
        '
        'CheckDschEnable
        '
        Me.CheckDschEnable.Location = New System.Drawing.Point(755, 437)
        Me.CheckDschEnable.Name = "CheckDschEnable"
        Me.CheckDschEnable.Size = New System.Drawing.Size(236, 20)
        Me.CheckDschEnable.Text = "Dsch Enable"
        Me.CheckDschEnable.UseVisualStyleBackColor = True
        '
        'ColdWeatherTempLabel
        '
        Me.ColdWeatherTempLabel.Location = New System.Drawing.Point(5, 527)
        Me.ColdWeatherTempLabel.Name = "ColdWeatherTempLabel"
        Me.ColdWeatherTempLabel.Size = New System.Drawing.Size(230, 20)
        Me.ColdWeatherTempLabel.Text = "Cold Weather Temp"
        '
        'ColdWeatherTempList
        '
        Me.ColdWeatherTempList.Location = New System.Drawing.Point(250, 525)
        Me.ColdWeatherTempList.Name = "ColdWeatherTempList"
        Me.ColdWeatherTempList.Size = New System.Drawing.Size(180, 21)
        '
        'UseFuelLabel
        '
        Me.UseFuelLabel.Location = New System.Drawing.Point(5, 32)
        Me.UseFuelLabel.Name = "UseFuelLabel"
        Me.UseFuelLabel.Size = New System.Drawing.Size(230, 20)
        Me.UseFuelLabel.Text = "Use Fuel"
        '
        'UseFuelList
        '
        Me.UseFuelList.Location = New System.Drawing.Point(250, 30)
        Me.UseFuelList.Name = "UseFuelList"
        Me.UseFuelList.Size = New System.Drawing.Size(180, 21)
        '
        'GreetingL2
        '
        Me.GreetingL2.Location = New System.Drawing.Point(5, 317)
        Me.GreetingL2.Name = "GreetingL2"
        Me.GreetingL2.Size = New System.Drawing.Size(118, 20)
        '
        'GreetingL1
        '
        Me.GreetingL1.Location = New System.Drawing.Point(5, 341)
        Me.GreetingL1.Name = "GreetingL1"
        Me.GreetingL1.Size = New System.Drawing.Size(118, 20)
        '
        'GreetingVersion
        '
        Me.GreetingVersion.Location = New System.Drawing.Point(5, 365)
        Me.GreetingVersion.Name = "GreetingVersion"
        Me.GreetingVersion.Size = New System.Drawing.Size(236, 20)
        Me.GreetingVersion.Text = "Greeting Version"
        '
        'SaveChanges
        '
        Me.SaveChanges.Location = New System.Drawing.Point(5, 389)
        Me.SaveChanges.Name = "SaveChanges"
        Me.SaveChanges.Size = New System.Drawing.Size(236, 20)
        Me.SaveChanges.Text = "Save Changes"
        Me.SaveChanges.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(755, 461)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(236, 20)
        '
        'OptionsChecksumOUT
        '
        Me.OptionsChecksumOUT.Location = New System.Drawing.Point(505, 454)
        Me.OptionsChecksumOUT.Name = "OptionsChecksumOUT"
        Me.OptionsChecksumOUT.Size = New System.Drawing.Size(200, 20)
        Me.OptionsChecksumOUT.Text = "Options Checksum"
        '
        'HighTempOUT
        '
        Me.HighTempOUT.Location = New System.Drawing.Point(755, 485)
        Me.HighTempOUT.Name = "HighTempOUT"
        Me.HighTempOUT.Size = New System.Drawing.Size(236, 20)
        Me.HighTempOUT.Text = "High Temp"
        '
        'SafetyChgMaxLabel
        '
        Me.SafetyChgMaxLabel.Location = New System.Drawing.Point(5, 32)
        Me.SafetyChgMaxLabel.Name = "SafetyChgMaxLabel"
        Me.SafetyChgMaxLabel.Size = New System.Drawing.Size(230, 20)
        Me.SafetyChgMaxLabel.Text = "Safety Chg Max"
        '
        'SafetyChgMaxList
        '
        Me.SafetyChgMaxList.Location = New System.Drawing.Point(250, 30)
        Me.SafetyChgMaxList.Name = "SafetyChgMaxList"
        Me.SafetyChgMaxList.Size = New System.Drawing.Size(180, 21)
        '
        'LowVoltTimeLabel
        '
        Me.LowVoltTimeLabel.Location = New System.Drawing.Point(5, 230)
        Me.LowVoltTimeLabel.Name = "LowVoltTimeLabel"
        Me.LowVoltTimeLabel.Size = New System.Drawing.Size(230, 20)
        Me.LowVoltTimeLabel.Text = "Low Volt Time"
        '
        'LowVoltTimeList
        '
        Me.LowVoltTimeList.Location = New System.Drawing.Point(250, 228)
        Me.LowVoltTimeList.Name = "LowVoltTimeList"
        Me.LowVoltTimeList.Size = New System.Drawing.Size(180, 21)
        '
        'RequireChgVoltsLabel
        '
        Me.RequireChgVoltsLabel.Location = New System.Drawing.Point(5, 329)
        Me.RequireChgVoltsLabel.Name = "RequireChgVoltsLabel"
        Me.RequireChgVoltsLabel.Size = New System.Drawing.Size(230, 20)
        Me.RequireChgVoltsLabel.Text = "Require Chg Volts"
        '
        'RequireChgVoltsList
        '
        Me.RequireChgVoltsList.Location = New System.Drawing.Point(250, 327)
        Me.RequireChgVoltsList.Name = "RequireChgVoltsList"
        Me.RequireChgVoltsList.Size = New System.Drawing.Size(180, 21)
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(1005, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(236, 20)
        '
        'NDFallBackOUT
        '
        Me.NDFallBackOUT.Location = New System.Drawing.Point(1005, 29)
        Me.NDFallBackOUT.Name = "NDFallBackOUT"
        Me.NDFallBackOUT.Size = New System.Drawing.Size(236, 20)
        Me.NDFallBackOUT.Text = "ND Fall Back"
        '
        'FastAvgChgLabel
        '
        Me.FastAvgChgLabel.Location = New System.Drawing.Point(5, 329)
        Me.FastAvgChgLabel.Name = "FastAvgChgLabel"
        Me.FastAvgChgLabel.Size = New System.Drawing.Size(230, 20)
        Me.FastAvgChgLabel.Text = "Fast Avg Chg"
        '
        'FastAvgChgList
        '
        Me.FastAvgChgList.Location = New System.Drawing.Point(250, 327)
        Me.FastAvgChgList.Name = "FastAvgChgList"
        Me.FastAvgChgList.Size = New System.Drawing.Size(180, 21)
        '
        'FastAvgDschLabel
        '
        Me.FastAvgDschLabel.Location = New System.Drawing.Point(5, 230)
        Me.FastAvgDschLabel.Name = "FastAvgDschLabel"
        Me.FastAvgDschLabel.Size = New System.Drawing.Size(230, 20)
        Me.FastAvgDschLabel.Text = "Fast Avg Dsch"
        '
        'FastAvgDschList
        '
        Me.FastAvgDschList.Location = New System.Drawing.Point(250, 228)
        Me.FastAvgDschList.Name = "FastAvgDschList"
        Me.FastAvgDschList.Size = New System.Drawing.Size(180, 21)
        '
        'MaxAutoChgRateLabel
        '
        Me.MaxAutoChgRateLabel.Location = New System.Drawing.Point(5, 98)
        Me.MaxAutoChgRateLabel.Name = "MaxAutoChgRateLabel"
        Me.MaxAutoChgRateLabel.Size = New System.Drawing.Size(230, 20)
        Me.MaxAutoChgRateLabel.Text = "Max Auto Chg Rate"
        '
        'MaxAutoChgRateList
        '
        Me.MaxAutoChgRateList.Location = New System.Drawing.Point(250, 96)
        Me.MaxAutoChgRateList.Name = "MaxAutoChgRateList"
        Me.MaxAutoChgRateList.Size = New System.Drawing.Size(180, 21)
        '
        'VersionLabel
        '
        Me.VersionLabel.Location = New System.Drawing.Point(5, 263)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(230, 20)
        Me.VersionLabel.Text = "Version"
        '
        'VersionList
        '
        Me.VersionList.Location = New System.Drawing.Point(250, 261)
        Me.VersionList.Name = "VersionList"
        Me.VersionList.Size = New System.Drawing.Size(180, 21)
        '
        'PresetOUT
        '
        Me.PresetOUT.Location = New System.Drawing.Point(505, 482)
        Me.PresetOUT.Name = "PresetOUT"
        Me.PresetOUT.Size = New System.Drawing.Size(260, 20)
        Me.PresetOUT.Text = "Preset"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(1005, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(236, 20)
        '
        'Screen1HideList
        '
        Me.Screen1HideList.Location = New System.Drawing.Point(370, 63)
        Me.Screen1HideList.Name = "Screen1HideList"
        Me.Screen1HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen0HideList
        '
        Me.Screen0HideList.Location = New System.Drawing.Point(370, 30)
        Me.Screen0HideList.Name = "Screen0HideList"
        Me.Screen0HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen7HideList
        '
        Me.Screen7HideList.Location = New System.Drawing.Point(370, 261)
        Me.Screen7HideList.Name = "Screen7HideList"
        Me.Screen7HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen6HideList
        '
        Me.Screen6HideList.Location = New System.Drawing.Point(370, 228)
        Me.Screen6HideList.Name = "Screen6HideList"
        Me.Screen6HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen5HideList
        '
        Me.Screen5HideList.Location = New System.Drawing.Point(370, 195)
        Me.Screen5HideList.Name = "Screen5HideList"
        Me.Screen5HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen4HideList
        '
        Me.Screen4HideList.Location = New System.Drawing.Point(370, 162)
        Me.Screen4HideList.Name = "Screen4HideList"
        Me.Screen4HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen3HideList
        '
        Me.Screen3HideList.Location = New System.Drawing.Point(370, 129)
        Me.Screen3HideList.Name = "Screen3HideList"
        Me.Screen3HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen2HideList
        '
        Me.Screen2HideList.Location = New System.Drawing.Point(370, 96)
        Me.Screen2HideList.Name = "Screen2HideList"
        Me.Screen2HideList.Size = New System.Drawing.Size(100, 21)
        '
        'Screen0Example
        '
        Me.Screen0Example.Location = New System.Drawing.Point(40, 30)
        Me.Screen0Example.Name = "Screen0Example"
        Me.Screen0Example.Size = New System.Drawing.Size(160, 20)
        '
        'Screen1Example
        '
        Me.Screen1Example.Location = New System.Drawing.Point(40, 63)
        Me.Screen1Example.Name = "Screen1Example"
        Me.Screen1Example.Size = New System.Drawing.Size(160, 20)
        '
        'PresetT35NameL1
        '
        Me.PresetT35NameL1.Location = New System.Drawing.Point(38, 3355)
        Me.PresetT35NameL1.Name = "PresetT35NameL1"
        Me.PresetT35NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT34NameL1
        '
        Me.PresetT34NameL1.Location = New System.Drawing.Point(38, 3300)
        Me.PresetT34NameL1.Name = "PresetT34NameL1"
        Me.PresetT34NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT34Chem
        '
        Me.PresetT34Chem.Location = New System.Drawing.Point(172, 3324)
        Me.PresetT34Chem.Name = "PresetT34Chem"
        Me.PresetT34Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetT35Chem
        '
        Me.PresetT35Chem.Location = New System.Drawing.Point(172, 3379)
        Me.PresetT35Chem.Name = "PresetT35Chem"
        Me.PresetT35Chem.Size = New System.Drawing.Size(60, 18)
        '
        'PresetNumT35
        '
        Me.PresetNumT35.Location = New System.Drawing.Point(3, 3357)
        Me.PresetNumT35.Name = "PresetNumT35"
        Me.PresetNumT35.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT35.Text = "T35"
        '
        'PresetNumT34
        '
        Me.PresetNumT34.Location = New System.Drawing.Point(3, 3302)
        Me.PresetNumT34.Name = "PresetNumT34"
        Me.PresetNumT34.Size = New System.Drawing.Size(32, 20)
        Me.PresetNumT34.Text = "T34"
        '
        'PresetT35Break
        '
        Me.PresetT35Break.Location = New System.Drawing.Point(0, 3405)
        Me.PresetT35Break.Name = "PresetT35Break"
        Me.PresetT35Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT35Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'PresetT34Break
        '
        Me.PresetT34Break.Location = New System.Drawing.Point(0, 3350)
        Me.PresetT34Break.Name = "PresetT34Break"
        Me.PresetT34Break.Size = New System.Drawing.Size(232, 2)
        Me.PresetT34Break.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(1005, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(236, 20)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(1005, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(236, 20)
        '
        'ShowLogBut
        '
        Me.ShowLogBut.Location = New System.Drawing.Point(1005, 125)
        Me.ShowLogBut.Name = "ShowLogBut"
        Me.ShowLogBut.Size = New System.Drawing.Size(118, 23)
        Me.ShowLogBut.Text = "Show Log"
        Me.ShowLogBut.UseVisualStyleBackColor = True
        '
        'LogBox
        '
        Me.LogBox.Location = New System.Drawing.Point(500, 24)
        Me.LogBox.Name = "LogBox"
        Me.LogBox.Size = New System.Drawing.Size(284, 300)
        Me.LogBox.Multiline = True
        Me.LogBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LogBox.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(255, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(236, 20)
        '
        'DoneBeeps
        '
        Me.DoneBeeps.Location = New System.Drawing.Point(255, 29)
        Me.DoneBeeps.Name = "DoneBeeps"
        Me.DoneBeeps.Size = New System.Drawing.Size(118, 21)
        Me.DoneBeeps.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "Max"})
        '
        'ErrorAmpsChangeLabel
        '
        Me.ErrorAmpsChangeLabel.Location = New System.Drawing.Point(5, 362)
        Me.ErrorAmpsChangeLabel.Name = "ErrorAmpsChangeLabel"
        Me.ErrorAmpsChangeLabel.Size = New System.Drawing.Size(230, 20)
        Me.ErrorAmpsChangeLabel.Text = "Error Amps Change"
        '
        'ErrorAmpsChangeList
        '
        Me.ErrorAmpsChangeList.Location = New System.Drawing.Point(250, 360)
        Me.ErrorAmpsChangeList.Name = "ErrorAmpsChangeList"
        Me.ErrorAmpsChangeList.Size = New System.Drawing.Size(180, 21)
        '
        'ReduceFallbackLabel
        '
        Me.ReduceFallbackLabel.Location = New System.Drawing.Point(5, 164)
        Me.ReduceFallbackLabel.Name = "ReduceFallbackLabel"
        Me.ReduceFallbackLabel.Size = New System.Drawing.Size(230, 20)
        Me.ReduceFallbackLabel.Text = "Reduce Fallback"
        '
        'ReduceFallbackList
        '
        Me.ReduceFallbackList.Location = New System.Drawing.Point(250, 162)
        Me.ReduceFallbackList.Name = "ReduceFallbackList"
        Me.ReduceFallbackList.Size = New System.Drawing.Size(180, 21)
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(1005, 149)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(236, 20)
        '
        'FuelOffsetOUT
        '
        Me.FuelOffsetOUT.Location = New System.Drawing.Point(1005, 173)
        Me.FuelOffsetOUT.Name = "FuelOffsetOUT"
        Me.FuelOffsetOUT.Size = New System.Drawing.Size(236, 20)
        Me.FuelOffsetOUT.Text = "Fuel Offset"
        '
        'FactoryRestore
        '
        Me.FactoryRestore.Location = New System.Drawing.Point(129, 452)
        Me.FactoryRestore.Name = "FactoryRestore"
        Me.FactoryRestore.Size = New System.Drawing.Size(118, 23)
        Me.FactoryRestore.Text = "Factory Restore"
        Me.FactoryRestore.UseVisualStyleBackColor = True
        '
        'LoadOptionsBUT
        '
        Me.LoadOptionsBUT.Location = New System.Drawing.Point(253, 452)
        Me.LoadOptionsBUT.Name = "LoadOptionsBUT"
        Me.LoadOptionsBUT.Size = New System.Drawing.Size(118, 23)
        Me.LoadOptionsBUT.Text = "Load Options"
        Me.LoadOptionsBUT.UseVisualStyleBackColor = True
        '
        'SaveOptionsBUT
        '
        Me.SaveOptionsBUT.Location = New System.Drawing.Point(377, 452)
        Me.SaveOptionsBUT.Name = "SaveOptionsBUT"
        Me.SaveOptionsBUT.Size = New System.Drawing.Size(118, 23)
        Me.SaveOptionsBUT.Text = "Save Options"
        Me.SaveOptionsBUT.UseVisualStyleBackColor = True
        '
        'ProductionReady
        '
        Me.ProductionReady.Location = New System.Drawing.Point(460, 60)
        Me.ProductionReady.Name = "ProductionReady"
        Me.ProductionReady.Size = New System.Drawing.Size(150, 20)
        Me.ProductionReady.Visible = False
        '
        'AdvancedProperties
        '
        Me.AdvancedProperties.Location = New System.Drawing.Point(255, 53)
        Me.AdvancedProperties.Name = "AdvancedProperties"
        Me.AdvancedProperties.Size = New System.Drawing.Size(236, 20)
        Me.AdvancedProperties.Text = "Advanced Properties"
        Me.AdvancedProperties.UseVisualStyleBackColor = True
        '
        'CalTimer
        '
        '
        'CalOscillator
        '
        Me.CalOscillator.Location = New System.Drawing.Point(1005, 197)
        Me.CalOscillator.Name = "CalOscillator"
        Me.CalOscillator.Size = New System.Drawing.Size(236, 20)
        Me.CalOscillator.Text = "Cal Oscillator"
        Me.CalOscillator.UseVisualStyleBackColor = True
        '
        'BypassMHeader
        '
        Me.BypassMHeader.Location = New System.Drawing.Point(5, 335)
        Me.BypassMHeader.Name = "BypassMHeader"
        Me.BypassMHeader.Size = New System.Drawing.Size(236, 20)
        Me.BypassMHeader.Text = "Bypass M"
        '
        'VoltsMHeader
        '
        Me.VoltsMHeader.Location = New System.Drawing.Point(5, 357)
        Me.VoltsMHeader.Name = "VoltsMHeader"
        Me.VoltsMHeader.Size = New System.Drawing.Size(236, 20)
        Me.VoltsMHeader.Text = "Volts M"
        '
        'UpdateLibrary
        '
        Me.UpdateLibrary.Location = New System.Drawing.Point(253, 480)
        Me.UpdateLibrary.Name = "UpdateLibrary"
        Me.UpdateLibrary.Size = New System.Drawing.Size(118, 23)
        Me.UpdateLibrary.Text = "Update Library"
        Me.UpdateLibrary.UseVisualStyleBackColor = True
        '
        'CheckAmpsLowRange
        '
        Me.CheckAmpsLowRange.Location = New System.Drawing.Point(1005, 221)
        Me.CheckAmpsLowRange.Name = "CheckAmpsLowRange"
        Me.CheckAmpsLowRange.Size = New System.Drawing.Size(236, 20)
        Me.CheckAmpsLowRange.Text = "Amps Low Range"
        Me.CheckAmpsLowRange.UseVisualStyleBackColor = True
        '
        'RawAmpsADCOUT
        '
        Me.RawAmpsADCOUT.Location = New System.Drawing.Point(1005, 245)
        Me.RawAmpsADCOUT.Name = "RawAmpsADCOUT"
        Me.RawAmpsADCOUT.Size = New System.Drawing.Size(236, 20)
        Me.RawAmpsADCOUT.Text = "Raw Amps ADC"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(1005, 269)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(236, 20)
        '
        'LoadedPresetPanel
        '
        Me.LoadedPresetPanel.Controls.Add(Me.EditPresetBut)
        Me.LoadedPresetPanel.Controls.Add(Me.CurrentPresetOUTL1)
        Me.LoadedPresetPanel.Controls.Add(Me.StartStopBut)
        Me.LoadedPresetPanel.Controls.Add(Me.CurrentPresetOUTL2)
        Me.LoadedPresetPanel.Location = New System.Drawing.Point(272, 5)
        Me.LoadedPresetPanel.Name = "LoadedPresetPanel"
        Me.LoadedPresetPanel.Size = New System.Drawing.Size(499, 60)
        Me.LoadedPresetPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'EditPresetBut
        '
        Me.EditPresetBut.Location = New System.Drawing.Point(255, 5)
        Me.EditPresetBut.Name = "EditPresetBut"
        Me.EditPresetBut.Size = New System.Drawing.Size(118, 23)
        Me.EditPresetBut.Text = "Edit Preset"
        Me.EditPresetBut.UseVisualStyleBackColor = True
        '
        'CurrentPresetOUTL1
        '
        Me.CurrentPresetOUTL1.Location = New System.Drawing.Point(5, 5)
        Me.CurrentPresetOUTL1.Name = "CurrentPresetOUTL1"
        Me.CurrentPresetOUTL1.Size = New System.Drawing.Size(240, 21)
        '
        'StartStopBut
        '
        Me.StartStopBut.Location = New System.Drawing.Point(255, 30)
        Me.StartStopBut.Name = "StartStopBut"
        Me.StartStopBut.Size = New System.Drawing.Size(118, 23)
        Me.StartStopBut.Text = "Start Stop"
        Me.StartStopBut.UseVisualStyleBackColor = True
        '
        'CurrentPresetOUTL2
        '
        Me.CurrentPresetOUTL2.Location = New System.Drawing.Point(5, 30)
        Me.CurrentPresetOUTL2.Name = "CurrentPresetOUTL2"
        Me.CurrentPresetOUTL2.Size = New System.Drawing.Size(240, 20)
        '
        'DschPWMOUT
        '
        Me.DschPWMOUT.Location = New System.Drawing.Point(5, 379)
        Me.DschPWMOUT.Name = "DschPWMOUT"
        Me.DschPWMOUT.Size = New System.Drawing.Size(236, 20)
        Me.DschPWMOUT.Text = "Dsch PWM"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(1005, 293)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(236, 20)
        '
        'VDropOUT
        '
        Me.VDropOUT.Location = New System.Drawing.Point(5, 401)
        Me.VDropOUT.Name = "VDropOUT"
        Me.VDropOUT.Size = New System.Drawing.Size(236, 20)
        Me.VDropOUT.Text = "V Drop"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(5, 423)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(236, 20)
        '
        'Batt8MLabel
        '
        Me.Batt8MLabel.Location = New System.Drawing.Point(5, 401)
        Me.Batt8MLabel.Name = "Batt8MLabel"
        Me.Batt8MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt8MLabel.Text = "Batt8 M"
        '
        'Batt7MLabel
        '
        Me.Batt7MLabel.Location = New System.Drawing.Point(5, 423)
        Me.Batt7MLabel.Name = "Batt7MLabel"
        Me.Batt7MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt7MLabel.Text = "Batt7 M"
        '
        'Battery6MOUT
        '
        Me.Battery6MOUT.Location = New System.Drawing.Point(5, 445)
        Me.Battery6MOUT.Name = "Battery6MOUT"
        Me.Battery6MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery6MOUT.Text = "Battery6 M"
        '
        'Batt6MLabel
        '
        Me.Batt6MLabel.Location = New System.Drawing.Point(5, 467)
        Me.Batt6MLabel.Name = "Batt6MLabel"
        Me.Batt6MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt6MLabel.Text = "Batt6 M"
        '
        'Battery5MOUT
        '
        Me.Battery5MOUT.Location = New System.Drawing.Point(5, 489)
        Me.Battery5MOUT.Name = "Battery5MOUT"
        Me.Battery5MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery5MOUT.Text = "Battery5 M"
        '
        'Batt5MLabel
        '
        Me.Batt5MLabel.Location = New System.Drawing.Point(5, 511)
        Me.Batt5MLabel.Name = "Batt5MLabel"
        Me.Batt5MLabel.Size = New System.Drawing.Size(236, 20)
        Me.Batt5MLabel.Text = "Batt5 M"
        '
        'Battery8MOUT
        '
        Me.Battery8MOUT.Location = New System.Drawing.Point(5, 533)
        Me.Battery8MOUT.Name = "Battery8MOUT"
        Me.Battery8MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery8MOUT.Text = "Battery8 M"
        '
        'Battery7MOUT
        '
        Me.Battery7MOUT.Location = New System.Drawing.Point(5, 555)
        Me.Battery7MOUT.Name = "Battery7MOUT"
        Me.Battery7MOUT.Size = New System.Drawing.Size(236, 20)
        Me.Battery7MOUT.Text = "Battery7 M"
        '
        'BP78But
        '
        Me.BP78But.Location = New System.Drawing.Point(1005, 317)
        Me.BP78But.Name = "BP78But"
        Me.BP78But.Size = New System.Drawing.Size(118, 23)
        Me.BP78But.Text = "BP78"
        Me.BP78But.UseVisualStyleBackColor = True
        '
        'BPPWM7
        '
        Me.BPPWM7.Location = New System.Drawing.Point(1005, 341)
        Me.BPPWM7.Name = "BPPWM7"
        Me.BPPWM7.Size = New System.Drawing.Size(80, 20)
        Me.BPPWM7.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'PresetNum3
        '
        Me.PresetNum3.Location = New System.Drawing.Point(3, 112)
        Me.PresetNum3.Name = "PresetNum3"
        Me.PresetNum3.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum3.Text = "3"
        '
        'Preset3NameL1
        '
        Me.Preset3NameL1.Location = New System.Drawing.Point(38, 110)
        Me.Preset3NameL1.Name = "Preset3NameL1"
        Me.Preset3NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum2
        '
        Me.PresetNum2.Location = New System.Drawing.Point(3, 57)
        Me.PresetNum2.Name = "PresetNum2"
        Me.PresetNum2.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum2.Text = "2"
        '
        'Preset2NameL1
        '
        Me.Preset2NameL1.Location = New System.Drawing.Point(38, 55)
        Me.Preset2NameL1.Name = "Preset2NameL1"
        Me.Preset2NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum5
        '
        Me.PresetNum5.Location = New System.Drawing.Point(3, 222)
        Me.PresetNum5.Name = "PresetNum5"
        Me.PresetNum5.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum5.Text = "5"
        '
        'Preset5NameL1
        '
        Me.Preset5NameL1.Location = New System.Drawing.Point(38, 220)
        Me.Preset5NameL1.Name = "Preset5NameL1"
        Me.Preset5NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum4
        '
        Me.PresetNum4.Location = New System.Drawing.Point(3, 167)
        Me.PresetNum4.Name = "PresetNum4"
        Me.PresetNum4.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum4.Text = "4"
        '
        'Preset4NameL1
        '
        Me.Preset4NameL1.Location = New System.Drawing.Point(38, 165)
        Me.Preset4NameL1.Name = "Preset4NameL1"
        Me.Preset4NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum10
        '
        Me.PresetNum10.Location = New System.Drawing.Point(3, 497)
        Me.PresetNum10.Name = "PresetNum10"
        Me.PresetNum10.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum10.Text = "10"
        '
        'Preset10NameL1
        '
        Me.Preset10NameL1.Location = New System.Drawing.Point(38, 495)
        Me.Preset10NameL1.Name = "Preset10NameL1"
        Me.Preset10NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum9
        '
        Me.PresetNum9.Location = New System.Drawing.Point(3, 442)
        Me.PresetNum9.Name = "PresetNum9"
        Me.PresetNum9.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum9.Text = "9"
        '
        'Preset9NameL1
        '
        Me.Preset9NameL1.Location = New System.Drawing.Point(38, 440)
        Me.Preset9NameL1.Name = "Preset9NameL1"
        Me.Preset9NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum8
        '
        Me.PresetNum8.Location = New System.Drawing.Point(3, 387)
        Me.PresetNum8.Name = "PresetNum8"
        Me.PresetNum8.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum8.Text = "8"
        '
        'Preset8NameL1
        '
        Me.Preset8NameL1.Location = New System.Drawing.Point(38, 385)
        Me.Preset8NameL1.Name = "Preset8NameL1"
        Me.Preset8NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum7
        '
        Me.PresetNum7.Location = New System.Drawing.Point(3, 332)
        Me.PresetNum7.Name = "PresetNum7"
        Me.PresetNum7.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum7.Text = "7"
        '
        'Preset7NameL1
        '
        Me.Preset7NameL1.Location = New System.Drawing.Point(38, 330)
        Me.Preset7NameL1.Name = "Preset7NameL1"
        Me.Preset7NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetNum6
        '
        Me.PresetNum6.Location = New System.Drawing.Point(3, 277)
        Me.PresetNum6.Name = "PresetNum6"
        Me.PresetNum6.Size = New System.Drawing.Size(32, 20)
        Me.PresetNum6.Text = "6"
        '
        'Preset6NameL1
        '
        Me.Preset6NameL1.Location = New System.Drawing.Point(38, 275)
        Me.Preset6NameL1.Name = "Preset6NameL1"
        Me.Preset6NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT5NameL1
        '
        Me.PresetT5NameL1.Location = New System.Drawing.Point(38, 1705)
        Me.PresetT5NameL1.Name = "PresetT5NameL1"
        Me.PresetT5NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT4NameL1
        '
        Me.PresetT4NameL1.Location = New System.Drawing.Point(38, 1650)
        Me.PresetT4NameL1.Name = "PresetT4NameL1"
        Me.PresetT4NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'PresetT3NameL1
        '
        Me.PresetT3NameL1.Location = New System.Drawing.Point(38, 1595)
        Me.PresetT3NameL1.Name = "PresetT3NameL1"
        Me.PresetT3NameL1.Size = New System.Drawing.Size(130, 20)
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'CommLabel
        '
        Me.CommLabel.Location = New System.Drawing.Point(5, 594)
        Me.CommLabel.Name = "CommLabel"
        Me.CommLabel.Size = New System.Drawing.Size(60, 20)
        Me.CommLabel.Text = "Port"
        '
        'ToolTip1
        '
        '
        'Status
        '
        Me.Status.Location = New System.Drawing.Point(250, 3)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(300, 20)
        '
        'OpenDialog
        '
        '
        'SaveDialog
        '
        '
        'PrintOUT
        '
        Me.PrintOUT.Location = New System.Drawing.Point(1005, 365)
        Me.PrintOUT.Name = "PrintOUT"
        Me.PrintOUT.Size = New System.Drawing.Size(236, 20)
        '
        'CommList
        '
        Me.CommList.Location = New System.Drawing.Point(70, 591)
        Me.CommList.Name = "CommList"
        Me.CommList.Size = New System.Drawing.Size(118, 21)
        Me.CommList.Items.AddRange(New Object() {"Auto"})
        Me.CommList.Text = "Auto"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        '
        'UpdateBut
        '
        Me.UpdateBut.Location = New System.Drawing.Point(420, 590)
        Me.UpdateBut.Name = "UpdateBut"
        Me.UpdateBut.Size = New System.Drawing.Size(118, 23)
        Me.UpdateBut.Text = "Update"
        Me.UpdateBut.UseVisualStyleBackColor = True
        '
        'CancelBut
        '
        Me.CancelBut.Location = New System.Drawing.Point(545, 590)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.Size = New System.Drawing.Size(118, 23)
        Me.CancelBut.Text = "Cancel"
        Me.CancelBut.UseVisualStyleBackColor = True
        '
        'PresetStatus
        '
        Me.PresetStatus.Location = New System.Drawing.Point(300, 617)
        Me.PresetStatus.Name = "PresetStatus"
        Me.PresetStatus.Size = New System.Drawing.Size(300, 20)
        '
        'USBDriverLink
        '
        Me.USBDriverLink.Location = New System.Drawing.Point(5, 615)
        Me.USBDriverLink.Name = "USBDriverLink"
        Me.USBDriverLink.Size = New System.Drawing.Size(150, 20)
        Me.USBDriverLink.Text = "Download USB driver"
        '
        'TabOptions
        '
        Me.TabOptions.Controls.Add(Me.HelpOptions)
        Me.TabOptions.Controls.Add(Me.OptionsChecksumOUT)
        Me.TabOptions.Controls.Add(Me.FactoryRestore)
        Me.TabOptions.Controls.Add(Me.LoadOptionsBUT)
        Me.TabOptions.Controls.Add(Me.SaveOptionsBUT)
        Me.TabOptions.Controls.Add(Me.Panel3)
        Me.TabOptions.Name = "TabOptions"
        Me.TabOptions.AutoScroll = True
        Me.TabOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOptions.TabIndex = 5
        Me.TabOptions.Text = "Options"
        Me.TabOptions.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.NameL2Sec)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.SuppressUseBananas)
        Me.Panel3.Controls.Add(Me.EuropeanDecimal)
        Me.Panel3.Controls.Add(Me.CellDecimals)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.QuietCharging)
        Me.Panel3.Controls.Add(Me.QuickStart)
        Me.Panel3.Controls.Add(Me.DisableNetwork)
        Me.Panel3.Controls.Add(Me.XHNodeWiring)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.ScrollSPD)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.GreetingL2)
        Me.Panel3.Controls.Add(Me.GreetingL1)
        Me.Panel3.Controls.Add(Me.GreetingVersion)
        Me.Panel3.Controls.Add(Me.SaveChanges)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.DoneBeeps)
        Me.Panel3.Controls.Add(Me.AdvancedProperties)
        Me.Panel3.Controls.Add(Me.Label53)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Controls.Add(Me.Volume)
        Me.Panel3.Controls.Add(Me.ClickON)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.AScrollSec)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Location = New System.Drawing.Point(5, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(766, 440)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(255, 77)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(236, 20)
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(255, 101)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(236, 20)
        '
        'Volume
        '
        Me.Volume.Location = New System.Drawing.Point(255, 125)
        Me.Volume.Name = "Volume"
        Me.Volume.Size = New System.Drawing.Size(118, 21)
        Me.Volume.Items.AddRange(New Object() {"None", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        '
        'ClickON
        '
        Me.ClickON.Location = New System.Drawing.Point(255, 149)
        Me.ClickON.Name = "ClickON"
        Me.ClickON.Size = New System.Drawing.Size(236, 20)
        Me.ClickON.Text = "Click ON"
        Me.ClickON.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(255, 173)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(236, 20)
        '
        'AScrollSec
        '
        Me.AScrollSec.Location = New System.Drawing.Point(255, 197)
        Me.AScrollSec.Name = "AScrollSec"
        Me.AScrollSec.Size = New System.Drawing.Size(118, 21)
        Me.AScrollSec.Items.AddRange(New Object() {"None", "1 Sec", "2 Sec", "3 Sec", "4 Sec", "5 Sec", "6 Sec", "7 Sec"})
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(255, 221)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(236, 20)
        '
        'TabTechnical
        '
        Me.TabTechnical.Controls.Add(Me.CellsOUT)
        Me.TabTechnical.Controls.Add(Me.CheckFastAVG)
        Me.TabTechnical.Controls.Add(Me.TempLabel)
        Me.TabTechnical.Controls.Add(Me.ManualPWM)
        Me.TabTechnical.Controls.Add(Me.TempOUT)
        Me.TabTechnical.Controls.Add(Me.BPPWM2)
        Me.TabTechnical.Controls.Add(Me.StartFuelOUT)
        Me.TabTechnical.Controls.Add(Me.SetCh1Cells)
        Me.TabTechnical.Controls.Add(Me.SlaveModeBut)
        Me.TabTechnical.Controls.Add(Me.MenuOUT)
        Me.TabTechnical.Controls.Add(Me.Label32)
        Me.TabTechnical.Controls.Add(Me.Label6)
        Me.TabTechnical.Controls.Add(Me.BattPosOUT)
        Me.TabTechnical.Controls.Add(Me.CheckShuntFET)
        Me.TabTechnical.Controls.Add(Me.Label8)
        Me.TabTechnical.Controls.Add(Me.TextBox3)
        Me.TabTechnical.Controls.Add(Me.ReducedAmps)
        Me.TabTechnical.Controls.Add(Me.TimerOUT)
        Me.TabTechnical.Controls.Add(Me.Label28)
        Me.TabTechnical.Controls.Add(Me.ColdWeatherOUT)
        Me.TabTechnical.Controls.Add(Me.Label21)
        Me.TabTechnical.Controls.Add(Me.CheckUseNodes)
        Me.TabTechnical.Controls.Add(Me.SlowAvgAmpsOUT)
        Me.TabTechnical.Controls.Add(Me.Label5)
        Me.TabTechnical.Controls.Add(Me.Panel5)
        Me.TabTechnical.Controls.Add(Me.Label3)
        Me.TabTechnical.Controls.Add(Me.CheckAmpsDschRange)
        Me.TabTechnical.Controls.Add(Me.CheckRegenEnable)
        Me.TabTechnical.Controls.Add(Me.RegenVSetOUT)
        Me.TabTechnical.Controls.Add(Me.Label45)
        Me.TabTechnical.Controls.Add(Me.SupplyOUT2)
        Me.TabTechnical.Controls.Add(Me.Label35)
        Me.TabTechnical.Controls.Add(Me.LSupplyOUT)
        Me.TabTechnical.Controls.Add(Me.Label46)
        Me.TabTechnical.Controls.Add(Me.Panel6)
        Me.TabTechnical.Controls.Add(Me.Label29)
        Me.TabTechnical.Controls.Add(Me.GenerateFuelOUT)
        Me.TabTechnical.Controls.Add(Me.MaxCellOUT)
        Me.TabTechnical.Controls.Add(Me.Label39)
        Me.TabTechnical.Controls.Add(Me.Battery24VOUT)
        Me.TabTechnical.Controls.Add(Me.Label49)
        Me.TabTechnical.Controls.Add(Me.StartModeOUT)
        Me.TabTechnical.Controls.Add(Me.BPPWM8)
        Me.TabTechnical.Controls.Add(Me.BP56But)
        Me.TabTechnical.Controls.Add(Me.BPPWM5)
        Me.TabTechnical.Controls.Add(Me.BPPWM6)
        Me.TabTechnical.Controls.Add(Me.Label16)
        Me.TabTechnical.Controls.Add(Me.BattNegOUT)
        Me.TabTechnical.Controls.Add(Me.Label20)
        Me.TabTechnical.Controls.Add(Me.DSCHPWMBut)
        Me.TabTechnical.Controls.Add(Me.ManualDSCHPWM)
        Me.TabTechnical.Controls.Add(Me.NodeChargingOUT)
        Me.TabTechnical.Controls.Add(Me.Label34)
        Me.TabTechnical.Controls.Add(Me.EndBut)
        Me.TabTechnical.Controls.Add(Me.MeasuredDutyOUT)
        Me.TabTechnical.Controls.Add(Me.Label36)
        Me.TabTechnical.Controls.Add(Me.Debug316OUT)
        Me.TabTechnical.Controls.Add(Me.Label40)
        Me.TabTechnical.Controls.Add(Me.Debug216OUT)
        Me.TabTechnical.Controls.Add(Me.Label38)
        Me.TabTechnical.Controls.Add(Me.SelreDex)
        Me.TabTechnical.Controls.Add(Me.TechSlaveNumBox)
        Me.TabTechnical.Controls.Add(Me.Label54)
        Me.TabTechnical.Controls.Add(Me.Label55)
        Me.TabTechnical.Controls.Add(Me.NodataCntOUT)
        Me.TabTechnical.Controls.Add(Me.BadFramesCRCOUT)
        Me.TabTechnical.Controls.Add(Me.Label4)
        Me.TabTechnical.Controls.Add(Me.Panel2)
        Me.TabTechnical.Controls.Add(Me.Panel1)
        Me.TabTechnical.Controls.Add(Me.HKing)
        Me.TabTechnical.Controls.Add(Me.FatboyWarning)
        Me.TabTechnical.Controls.Add(Me.ResetBut)
        Me.TabTechnical.Controls.Add(Me.BPPWM1)
        Me.TabTechnical.Controls.Add(Me.BP12But)
        Me.TabTechnical.Controls.Add(Me.BP34But)
        Me.TabTechnical.Controls.Add(Me.BPPWM3)
        Me.TabTechnical.Controls.Add(Me.BPPWM4)
        Me.TabTechnical.Controls.Add(Me.PWMBut)
        Me.TabTechnical.Controls.Add(Me.FlagsBut)
        Me.TabTechnical.Controls.Add(Me.CellsBut)
        Me.TabTechnical.Controls.Add(Me.CheckBPEnable)
        Me.TabTechnical.Controls.Add(Me.CheckChgEnable)
        Me.TabTechnical.Controls.Add(Me.CheckDschEnable)
        Me.TabTechnical.Controls.Add(Me.Label2)
        Me.TabTechnical.Controls.Add(Me.HighTempOUT)
        Me.TabTechnical.Controls.Add(Me.Label27)
        Me.TabTechnical.Controls.Add(Me.NDFallBackOUT)
        Me.TabTechnical.Controls.Add(Me.Label23)
        Me.TabTechnical.Controls.Add(Me.Label10)
        Me.TabTechnical.Controls.Add(Me.Label11)
        Me.TabTechnical.Controls.Add(Me.ShowLogBut)
        Me.TabTechnical.Controls.Add(Me.Label15)
        Me.TabTechnical.Controls.Add(Me.FuelOffsetOUT)
        Me.TabTechnical.Controls.Add(Me.CalOscillator)
        Me.TabTechnical.Controls.Add(Me.CheckAmpsLowRange)
        Me.TabTechnical.Controls.Add(Me.RawAmpsADCOUT)
        Me.TabTechnical.Controls.Add(Me.Label22)
        Me.TabTechnical.Controls.Add(Me.Label30)
        Me.TabTechnical.Controls.Add(Me.BP78But)
        Me.TabTechnical.Controls.Add(Me.BPPWM7)
        Me.TabTechnical.Controls.Add(Me.PrintOUT)
        Me.TabTechnical.Controls.Add(Me.Label37)
        Me.TabTechnical.Controls.Add(Me.AmpsADCOUT)
        Me.TabTechnical.Controls.Add(Me.Label13)
        Me.TabTechnical.Controls.Add(Me.Label17)
        Me.TabTechnical.Controls.Add(Me.VRAmpsOUT)
        Me.TabTechnical.Controls.Add(Me.ModeOUT)
        Me.TabTechnical.Controls.Add(Me.Label12)
        Me.TabTechnical.Controls.Add(Me.Label18)
        Me.TabTechnical.Controls.Add(Me.LVinOUT)
        Me.TabTechnical.Controls.Add(Me.Label9)
        Me.TabTechnical.Controls.Add(Me.Debug16OUT)
        Me.TabTechnical.Controls.Add(Me.Label41)
        Me.TabTechnical.Controls.Add(Me.Label47)
        Me.TabTechnical.Name = "TabTechnical"
        Me.TabTechnical.AutoScroll = True
        Me.TabTechnical.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTechnical.TabIndex = 4
        Me.TabTechnical.Text = "Technical"
        Me.TabTechnical.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(1005, 389)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(236, 20)
        '
        'AmpsADCOUT
        '
        Me.AmpsADCOUT.Location = New System.Drawing.Point(1005, 413)
        Me.AmpsADCOUT.Name = "AmpsADCOUT"
        Me.AmpsADCOUT.Size = New System.Drawing.Size(236, 20)
        Me.AmpsADCOUT.Text = "Amps ADC"
        '
        'PWMOUT
        '
        Me.PWMOUT.Location = New System.Drawing.Point(5, 577)
        Me.PWMOUT.Name = "PWMOUT"
        Me.PWMOUT.Size = New System.Drawing.Size(236, 20)
        Me.PWMOUT.Text = "PWM"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(1005, 437)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(236, 20)
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(1005, 461)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(236, 20)
        '
        'VRAmpsOUT
        '
        Me.VRAmpsOUT.Location = New System.Drawing.Point(1005, 485)
        Me.VRAmpsOUT.Name = "VRAmpsOUT"
        Me.VRAmpsOUT.Size = New System.Drawing.Size(236, 20)
        Me.VRAmpsOUT.Text = "VR Amps"
        '
        'ModeOUT
        '
        Me.ModeOUT.Location = New System.Drawing.Point(1255, 5)
        Me.ModeOUT.Name = "ModeOUT"
        Me.ModeOUT.Size = New System.Drawing.Size(236, 20)
        Me.ModeOUT.Text = "Mode"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(1255, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(236, 20)
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(1255, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(236, 20)
        '
        'LVinOUT
        '
        Me.LVinOUT.Location = New System.Drawing.Point(1255, 77)
        Me.LVinOUT.Name = "LVinOUT"
        Me.LVinOUT.Size = New System.Drawing.Size(236, 20)
        Me.LVinOUT.Text = "L Vin"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(1255, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(236, 20)
        '
        'Debug16OUT
        '
        Me.Debug16OUT.Location = New System.Drawing.Point(1255, 125)
        Me.Debug16OUT.Name = "Debug16OUT"
        Me.Debug16OUT.Size = New System.Drawing.Size(236, 20)
        Me.Debug16OUT.Text = "Debug16"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(1255, 149)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(236, 20)
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(1255, 173)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(236, 20)
        '
        'BrandNameDataGridViewTextBoxColumn
        '
        Me.BrandNameDataGridViewTextBoxColumn.DataPropertyName = "BrandName"
        Me.BrandNameDataGridViewTextBoxColumn.HeaderText = "BrandName"
        Me.BrandNameDataGridViewTextBoxColumn.Name = "BrandNameDataGridViewTextBoxColumn"
        '
        'RatedCapacityDataGridViewTextBoxColumn
        '
        Me.RatedCapacityDataGridViewTextBoxColumn.DataPropertyName = "RatedCapacity"
        Me.RatedCapacityDataGridViewTextBoxColumn.HeaderText = "RatedCapacity"
        Me.RatedCapacityDataGridViewTextBoxColumn.Name = "RatedCapacityDataGridViewTextBoxColumn"
        '
        'DescriptionDataGridViewTextBoxColumn
        '
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        '
        'ChgMinutesDataGridViewTextBoxColumn
        '
        Me.ChgMinutesDataGridViewTextBoxColumn.DataPropertyName = "ChgMinutes"
        Me.ChgMinutesDataGridViewTextBoxColumn.HeaderText = "ChgMinutes"
        Me.ChgMinutesDataGridViewTextBoxColumn.Name = "ChgMinutesDataGridViewTextBoxColumn"
        '
        'Cyc80DataGridViewTextBoxColumn
        '
        Me.Cyc80DataGridViewTextBoxColumn.DataPropertyName = "CycleLife80"
        Me.Cyc80DataGridViewTextBoxColumn.HeaderText = "CycleLife80"
        Me.Cyc80DataGridViewTextBoxColumn.Name = "Cyc80DataGridViewTextBoxColumn"
        '
        'CustomFuelDataGridViewCheckBoxColumn
        '
        Me.CustomFuelDataGridViewCheckBoxColumn.DataPropertyName = "CustomFuel"
        Me.CustomFuelDataGridViewCheckBoxColumn.HeaderText = "CustomFuel"
        Me.CustomFuelDataGridViewCheckBoxColumn.Name = "CustomFuelDataGridViewCheckBoxColumn"
        '
        'DschAhOUTDataGridViewTextBoxColumn
        '
        Me.DschAhOUTDataGridViewTextBoxColumn.DataPropertyName = "DschAhOUT"
        Me.DschAhOUTDataGridViewTextBoxColumn.HeaderText = "DschAhOUT"
        Me.DschAhOUTDataGridViewTextBoxColumn.Name = "DschAhOUTDataGridViewTextBoxColumn"
        '
        'AvgDschVoltsDataGridViewTextBoxColumn
        '
        Me.AvgDschVoltsDataGridViewTextBoxColumn.DataPropertyName = "AvgDschVolts"
        Me.AvgDschVoltsDataGridViewTextBoxColumn.HeaderText = "AvgDschVolts"
        Me.AvgDschVoltsDataGridViewTextBoxColumn.Name = "AvgDschVoltsDataGridViewTextBoxColumn"
        '
        'CostPerWhDataGridViewTextBoxColumn
        '
        Me.CostPerWhDataGridViewTextBoxColumn.DataPropertyName = "CostPerWh"
        Me.CostPerWhDataGridViewTextBoxColumn.HeaderText = "CostPerWh"
        Me.CostPerWhDataGridViewTextBoxColumn.Name = "CostPerWhDataGridViewTextBoxColumn"
        '
        'ChemistryDataGridViewTextBoxColumn
        '
        Me.ChemistryDataGridViewTextBoxColumn.DataPropertyName = "Chemistry"
        Me.ChemistryDataGridViewTextBoxColumn.HeaderText = "Chemistry"
        Me.ChemistryDataGridViewTextBoxColumn.Name = "ChemistryDataGridViewTextBoxColumn"
        '
        'InternalResDataGridViewTextBoxColumn
        '
        Me.InternalResDataGridViewTextBoxColumn.DataPropertyName = "InternalRes"
        Me.InternalResDataGridViewTextBoxColumn.HeaderText = "InternalRes"
        Me.InternalResDataGridViewTextBoxColumn.Name = "InternalResDataGridViewTextBoxColumn"
        '
        'CRC32DataGridViewTextBoxColumn
        '
        Me.CRC32DataGridViewTextBoxColumn.DataPropertyName = "CRC32"
        Me.CRC32DataGridViewTextBoxColumn.HeaderText = "CRC32"
        Me.CRC32DataGridViewTextBoxColumn.Name = "CRC32DataGridViewTextBoxColumn"
        '
        'DateTimeDataGridViewTextBoxColumn
        '
        Me.DateTimeDataGridViewTextBoxColumn.DataPropertyName = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn.HeaderText = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn.Name = "DateTimeDataGridViewTextBoxColumn"
        '
        'ChargeCRateDataGridViewTextBoxColumn
        '
        Me.ChargeCRateDataGridViewTextBoxColumn.DataPropertyName = "ChargeCRate"
        Me.ChargeCRateDataGridViewTextBoxColumn.HeaderText = "ChargeCRate"
        Me.ChargeCRateDataGridViewTextBoxColumn.Name = "ChargeCRateDataGridViewTextBoxColumn"
        '
        'ChgVoltsDataGridViewTextBoxColumn
        '
        Me.ChgVoltsDataGridViewTextBoxColumn.DataPropertyName = "ChgVolts"
        Me.ChgVoltsDataGridViewTextBoxColumn.HeaderText = "ChgVolts"
        Me.ChgVoltsDataGridViewTextBoxColumn.Name = "ChgVoltsDataGridViewTextBoxColumn"
        '
        'UserNameDataGridViewTextBoxColumn
        '
        Me.UserNameDataGridViewTextBoxColumn.DataPropertyName = "UserName"
        Me.UserNameDataGridViewTextBoxColumn.HeaderText = "UserName"
        Me.UserNameDataGridViewTextBoxColumn.Name = "UserNameDataGridViewTextBoxColumn"
        '
        'ManufacturerLinkDataGridViewTextBoxColumn
        '
        Me.ManufacturerLinkDataGridViewTextBoxColumn.DataPropertyName = "ManufacturerLink"
        Me.ManufacturerLinkDataGridViewTextBoxColumn.HeaderText = "ManufacturerLink"
        Me.ManufacturerLinkDataGridViewTextBoxColumn.Name = "ManufacturerLinkDataGridViewTextBoxColumn"
        '
        'DistributorLinkDataGridViewTextBoxColumn
        '
        Me.DistributorLinkDataGridViewTextBoxColumn.DataPropertyName = "DistributorLink"
        Me.DistributorLinkDataGridViewTextBoxColumn.HeaderText = "DistributorLink"
        Me.DistributorLinkDataGridViewTextBoxColumn.Name = "DistributorLinkDataGridViewTextBoxColumn"
        '
        'CostPerCellDataGridViewTextBoxColumn
        '
        Me.CostPerCellDataGridViewTextBoxColumn.DataPropertyName = "CostPerCell"
        Me.CostPerCellDataGridViewTextBoxColumn.HeaderText = "CostPerCell"
        Me.CostPerCellDataGridViewTextBoxColumn.Name = "CostPerCellDataGridViewTextBoxColumn"
        '
        'WhPerCellDataGridViewTextBoxColumn
        '
        Me.WhPerCellDataGridViewTextBoxColumn.DataPropertyName = "WhPerCell"
        Me.WhPerCellDataGridViewTextBoxColumn.HeaderText = "WhPerCell"
        Me.WhPerCellDataGridViewTextBoxColumn.Name = "WhPerCellDataGridViewTextBoxColumn"
        '
        'TestedByDataGridViewTextBoxColumn
        '
        Me.TestedByDataGridViewTextBoxColumn.DataPropertyName = "TestedBy"
        Me.TestedByDataGridViewTextBoxColumn.HeaderText = "TestedBy"
        Me.TestedByDataGridViewTextBoxColumn.Name = "TestedByDataGridViewTextBoxColumn"
        '
        'HasGraphDataGridViewCheckBoxColumn1
        '
        Me.HasGraphDataGridViewCheckBoxColumn1.DataPropertyName = "HasGraph"
        Me.HasGraphDataGridViewCheckBoxColumn1.HeaderText = "HasGraph"
        Me.HasGraphDataGridViewCheckBoxColumn1.Name = "HasGraphDataGridViewCheckBoxColumn1"
        '
        'HasPresetDataGridViewCheckBoxColumn
        '
        Me.HasPresetDataGridViewCheckBoxColumn.DataPropertyName = "HasPreset"
        Me.HasPresetDataGridViewCheckBoxColumn.HeaderText = "HasPreset"
        Me.HasPresetDataGridViewCheckBoxColumn.Name = "HasPresetDataGridViewCheckBoxColumn"
        '
        'LCD1DataGridViewTextBoxColumn
        '
        Me.LCD1DataGridViewTextBoxColumn.DataPropertyName = "LCD1"
        Me.LCD1DataGridViewTextBoxColumn.HeaderText = "LCD1"
        Me.LCD1DataGridViewTextBoxColumn.Name = "LCD1DataGridViewTextBoxColumn"
        '
        'LCD2DataGridViewTextBoxColumn
        '
        Me.LCD2DataGridViewTextBoxColumn.DataPropertyName = "LCD2"
        Me.LCD2DataGridViewTextBoxColumn.HeaderText = "LCD2"
        Me.LCD2DataGridViewTextBoxColumn.Name = "LCD2DataGridViewTextBoxColumn"
        '
        'PresetVerDataGridViewTextBoxColumn
        '
        Me.PresetVerDataGridViewTextBoxColumn.DataPropertyName = "PresetVer"
        Me.PresetVerDataGridViewTextBoxColumn.HeaderText = "PresetVer"
        Me.PresetVerDataGridViewTextBoxColumn.Name = "PresetVerDataGridViewTextBoxColumn"
        '
        'ChargerDataGridViewTextBoxColumn
        '
        Me.ChargerDataGridViewTextBoxColumn.DataPropertyName = "Charger"
        Me.ChargerDataGridViewTextBoxColumn.HeaderText = "Charger"
        Me.ChargerDataGridViewTextBoxColumn.Name = "ChargerDataGridViewTextBoxColumn"
        '
        'CopyCNTDataGridViewTextBoxColumn
        '
        Me.CopyCNTDataGridViewTextBoxColumn.DataPropertyName = "CopyCNT"
        Me.CopyCNTDataGridViewTextBoxColumn.HeaderText = "CopyCNT"
        Me.CopyCNTDataGridViewTextBoxColumn.Name = "CopyCNTDataGridViewTextBoxColumn"
        '
        'PresetDataDataGridViewImageColumn
        '
        Me.PresetDataDataGridViewImageColumn.DataPropertyName = "PresetData"
        Me.PresetDataDataGridViewImageColumn.HeaderText = "PresetData"
        Me.PresetDataDataGridViewImageColumn.Name = "PresetDataDataGridViewImageColumn"
        '
        'TempTestedDataGridViewTextBoxColumn
        '
        Me.TempTestedDataGridViewTextBoxColumn.DataPropertyName = "TempTested"
        Me.TempTestedDataGridViewTextBoxColumn.HeaderText = "TempTested"
        Me.TempTestedDataGridViewTextBoxColumn.Name = "TempTestedDataGridViewTextBoxColumn"
        '
        'DschCRateDataGridViewTextBoxColumn
        '
        Me.DschCRateDataGridViewTextBoxColumn.DataPropertyName = "DschCRate"
        Me.DschCRateDataGridViewTextBoxColumn.HeaderText = "DschCRate"
        Me.DschCRateDataGridViewTextBoxColumn.Name = "DschCRateDataGridViewTextBoxColumn"
        '
        'DschVoltsDataGridViewTextBoxColumn
        '
        Me.DschVoltsDataGridViewTextBoxColumn.DataPropertyName = "DschVolts"
        Me.DschVoltsDataGridViewTextBoxColumn.HeaderText = "DschVolts"
        Me.DschVoltsDataGridViewTextBoxColumn.Name = "DschVoltsDataGridViewTextBoxColumn"
        '
        'CyclesTestedDataGridViewTextBoxColumn
        '
        Me.CyclesTestedDataGridViewTextBoxColumn.DataPropertyName = "CyclesTested"
        Me.CyclesTestedDataGridViewTextBoxColumn.HeaderText = "CyclesTested"
        Me.CyclesTestedDataGridViewTextBoxColumn.Name = "CyclesTestedDataGridViewTextBoxColumn"
        '
        'DateTimeDataGridViewTextBoxColumn1
        '
        Me.DateTimeDataGridViewTextBoxColumn1.DataPropertyName = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn1.HeaderText = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn1.Name = "DateTimeDataGridViewTextBoxColumn1"
        '
        'SlaveNumDataGridViewTextBoxColumn
        '
        Me.SlaveNumDataGridViewTextBoxColumn.DataPropertyName = "SlaveNum"
        Me.SlaveNumDataGridViewTextBoxColumn.HeaderText = "SlaveNum"
        Me.SlaveNumDataGridViewTextBoxColumn.Name = "SlaveNumDataGridViewTextBoxColumn"
        '
        'CycleDataGridViewTextBoxColumn
        '
        Me.CycleDataGridViewTextBoxColumn.DataPropertyName = "Cycle"
        Me.CycleDataGridViewTextBoxColumn.HeaderText = "Cycle"
        Me.CycleDataGridViewTextBoxColumn.Name = "CycleDataGridViewTextBoxColumn"
        '
        'ModeDataGridViewTextBoxColumn
        '
        Me.ModeDataGridViewTextBoxColumn.DataPropertyName = "Mode"
        Me.ModeDataGridViewTextBoxColumn.HeaderText = "Mode"
        Me.ModeDataGridViewTextBoxColumn.Name = "ModeDataGridViewTextBoxColumn"
        '
        'SupplyVoltsDataGridViewTextBoxColumn
        '
        Me.SupplyVoltsDataGridViewTextBoxColumn.DataPropertyName = "SupplyVolts"
        Me.SupplyVoltsDataGridViewTextBoxColumn.HeaderText = "SupplyVolts"
        Me.SupplyVoltsDataGridViewTextBoxColumn.Name = "SupplyVoltsDataGridViewTextBoxColumn"
        '
        'LSupplyVoltsDataGridViewTextBoxColumn
        '
        Me.LSupplyVoltsDataGridViewTextBoxColumn.DataPropertyName = "LSupplyVolts"
        Me.LSupplyVoltsDataGridViewTextBoxColumn.HeaderText = "LSupplyVolts"
        Me.LSupplyVoltsDataGridViewTextBoxColumn.Name = "LSupplyVoltsDataGridViewTextBoxColumn"
        '
        'SupplyAmpsDataGridViewTextBoxColumn
        '
        Me.SupplyAmpsDataGridViewTextBoxColumn.DataPropertyName = "SupplyAmps"
        Me.SupplyAmpsDataGridViewTextBoxColumn.HeaderText = "SupplyAmps"
        Me.SupplyAmpsDataGridViewTextBoxColumn.Name = "SupplyAmpsDataGridViewTextBoxColumn"
        '
        'PWMDataGridViewTextBoxColumn
        '
        Me.PWMDataGridViewTextBoxColumn.DataPropertyName = "PWM"
        Me.PWMDataGridViewTextBoxColumn.HeaderText = "PWM"
        Me.PWMDataGridViewTextBoxColumn.Name = "PWMDataGridViewTextBoxColumn"
        '
        'SecTimerDataGridViewTextBoxColumn
        '
        Me.SecTimerDataGridViewTextBoxColumn.DataPropertyName = "SecTimer"
        Me.SecTimerDataGridViewTextBoxColumn.HeaderText = "SecTimer"
        Me.SecTimerDataGridViewTextBoxColumn.Name = "SecTimerDataGridViewTextBoxColumn"
        '
        'AvgCellVoltsDataGridViewTextBoxColumn
        '
        Me.AvgCellVoltsDataGridViewTextBoxColumn.DataPropertyName = "AvgCellVolts"
        Me.AvgCellVoltsDataGridViewTextBoxColumn.HeaderText = "AvgCellVolts"
        Me.AvgCellVoltsDataGridViewTextBoxColumn.Name = "AvgCellVoltsDataGridViewTextBoxColumn"
        '
        'MaxCellVoltsDataGridViewTextBoxColumn
        '
        Me.MaxCellVoltsDataGridViewTextBoxColumn.DataPropertyName = "MaxCellVolts"
        Me.MaxCellVoltsDataGridViewTextBoxColumn.HeaderText = "MaxCellVolts"
        Me.MaxCellVoltsDataGridViewTextBoxColumn.Name = "MaxCellVoltsDataGridViewTextBoxColumn"
        '
        'AvgIRDataGridViewTextBoxColumn
        '
        Me.AvgIRDataGridViewTextBoxColumn.DataPropertyName = "AvgIR"
        Me.AvgIRDataGridViewTextBoxColumn.HeaderText = "AvgIR"
        Me.AvgIRDataGridViewTextBoxColumn.Name = "AvgIRDataGridViewTextBoxColumn"
        '
        'FallBackVoltsDataGridViewTextBoxColumn
        '
        Me.FallBackVoltsDataGridViewTextBoxColumn.DataPropertyName = "FallBackVolts"
        Me.FallBackVoltsDataGridViewTextBoxColumn.HeaderText = "FallBackVolts"
        Me.FallBackVoltsDataGridViewTextBoxColumn.Name = "FallBackVoltsDataGridViewTextBoxColumn"
        '
        'CVStartedDataGridViewCheckBoxColumn
        '
        Me.CVStartedDataGridViewCheckBoxColumn.DataPropertyName = "CVStarted"
        Me.CVStartedDataGridViewCheckBoxColumn.HeaderText = "CVStarted"
        Me.CVStartedDataGridViewCheckBoxColumn.Name = "CVStartedDataGridViewCheckBoxColumn"
        '
        'SlowAmpsDataGridViewTextBoxColumn
        '
        Me.SlowAmpsDataGridViewTextBoxColumn.DataPropertyName = "SlowAmps"
        Me.SlowAmpsDataGridViewTextBoxColumn.HeaderText = "SlowAmps"
        Me.SlowAmpsDataGridViewTextBoxColumn.Name = "SlowAmpsDataGridViewTextBoxColumn"
        '
        'AvgAmpsDataGridViewTextBoxColumn
        '
        Me.AvgAmpsDataGridViewTextBoxColumn.DataPropertyName = "AvgAmps"
        Me.AvgAmpsDataGridViewTextBoxColumn.HeaderText = "AvgAmps"
        Me.AvgAmpsDataGridViewTextBoxColumn.Name = "AvgAmpsDataGridViewTextBoxColumn"
        '
        'FastAmpsDataGridViewTextBoxColumn
        '
        Me.FastAmpsDataGridViewTextBoxColumn.DataPropertyName = "FastAmps"
        Me.FastAmpsDataGridViewTextBoxColumn.HeaderText = "FastAmps"
        Me.FastAmpsDataGridViewTextBoxColumn.Name = "FastAmpsDataGridViewTextBoxColumn"
        '
        'SetAmpsDataGridViewTextBoxColumn
        '
        Me.SetAmpsDataGridViewTextBoxColumn.DataPropertyName = "SetAmps"
        Me.SetAmpsDataGridViewTextBoxColumn.HeaderText = "SetAmps"
        Me.SetAmpsDataGridViewTextBoxColumn.Name = "SetAmpsDataGridViewTextBoxColumn"
        '
        'AhrINDataGridViewTextBoxColumn
        '
        Me.AhrINDataGridViewTextBoxColumn.DataPropertyName = "AhrIN"
        Me.AhrINDataGridViewTextBoxColumn.HeaderText = "AhrIN"
        Me.AhrINDataGridViewTextBoxColumn.Name = "AhrINDataGridViewTextBoxColumn"
        '
        'AhrOUTDataGridViewTextBoxColumn
        '
        Me.AhrOUTDataGridViewTextBoxColumn.DataPropertyName = "AhrOUT"
        Me.AhrOUTDataGridViewTextBoxColumn.HeaderText = "AhrOUT"
        Me.AhrOUTDataGridViewTextBoxColumn.Name = "AhrOUTDataGridViewTextBoxColumn"
        '
        'PackVoltsDataGridViewTextBoxColumn
        '
        Me.PackVoltsDataGridViewTextBoxColumn.DataPropertyName = "PackVolts"
        Me.PackVoltsDataGridViewTextBoxColumn.HeaderText = "PackVolts"
        Me.PackVoltsDataGridViewTextBoxColumn.Name = "PackVoltsDataGridViewTextBoxColumn"
        '
        'AvgPackVoltsDataGridViewTextBoxColumn
        '
        Me.AvgPackVoltsDataGridViewTextBoxColumn.DataPropertyName = "AvgPackVolts"
        Me.AvgPackVoltsDataGridViewTextBoxColumn.HeaderText = "AvgPackVolts"
        Me.AvgPackVoltsDataGridViewTextBoxColumn.Name = "AvgPackVoltsDataGridViewTextBoxColumn"
        '
        'Fuel1DataGridViewTextBoxColumn
        '
        Me.Fuel1DataGridViewTextBoxColumn.DataPropertyName = "Fuel1"
        Me.Fuel1DataGridViewTextBoxColumn.HeaderText = "Fuel1"
        Me.Fuel1DataGridViewTextBoxColumn.Name = "Fuel1DataGridViewTextBoxColumn"
        '
        'SumErrorDataGridViewTextBoxColumn
        '
        Me.SumErrorDataGridViewTextBoxColumn.DataPropertyName = "SumError"
        Me.SumErrorDataGridViewTextBoxColumn.HeaderText = "SumError"
        Me.SumErrorDataGridViewTextBoxColumn.Name = "SumErrorDataGridViewTextBoxColumn"
        '
        'Cell1VoltsDataGridViewTextBoxColumn
        '
        Me.Cell1VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell1Volts"
        Me.Cell1VoltsDataGridViewTextBoxColumn.HeaderText = "Cell1Volts"
        Me.Cell1VoltsDataGridViewTextBoxColumn.Name = "Cell1VoltsDataGridViewTextBoxColumn"
        '
        'Cell2VoltsDataGridViewTextBoxColumn
        '
        Me.Cell2VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell2Volts"
        Me.Cell2VoltsDataGridViewTextBoxColumn.HeaderText = "Cell2Volts"
        Me.Cell2VoltsDataGridViewTextBoxColumn.Name = "Cell2VoltsDataGridViewTextBoxColumn"
        '
        'Cell3VoltsDataGridViewTextBoxColumn
        '
        Me.Cell3VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell3Volts"
        Me.Cell3VoltsDataGridViewTextBoxColumn.HeaderText = "Cell3Volts"
        Me.Cell3VoltsDataGridViewTextBoxColumn.Name = "Cell3VoltsDataGridViewTextBoxColumn"
        '
        'Cell4VoltsDataGridViewTextBoxColumn
        '
        Me.Cell4VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell4Volts"
        Me.Cell4VoltsDataGridViewTextBoxColumn.HeaderText = "Cell4Volts"
        Me.Cell4VoltsDataGridViewTextBoxColumn.Name = "Cell4VoltsDataGridViewTextBoxColumn"
        '
        'Cell5VoltsDataGridViewTextBoxColumn
        '
        Me.Cell5VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell5Volts"
        Me.Cell5VoltsDataGridViewTextBoxColumn.HeaderText = "Cell5Volts"
        Me.Cell5VoltsDataGridViewTextBoxColumn.Name = "Cell5VoltsDataGridViewTextBoxColumn"
        '
        'Cell6VoltsDataGridViewTextBoxColumn
        '
        Me.Cell6VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell6Volts"
        Me.Cell6VoltsDataGridViewTextBoxColumn.HeaderText = "Cell6Volts"
        Me.Cell6VoltsDataGridViewTextBoxColumn.Name = "Cell6VoltsDataGridViewTextBoxColumn"
        '
        'Cell7VoltsDataGridViewTextBoxColumn
        '
        Me.Cell7VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell7Volts"
        Me.Cell7VoltsDataGridViewTextBoxColumn.HeaderText = "Cell7Volts"
        Me.Cell7VoltsDataGridViewTextBoxColumn.Name = "Cell7VoltsDataGridViewTextBoxColumn"
        '
        'Cell8VoltsDataGridViewTextBoxColumn
        '
        Me.Cell8VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell8Volts"
        Me.Cell8VoltsDataGridViewTextBoxColumn.HeaderText = "Cell8Volts"
        Me.Cell8VoltsDataGridViewTextBoxColumn.Name = "Cell8VoltsDataGridViewTextBoxColumn"
        '
        'Cell9VoltsDataGridViewTextBoxColumn
        '
        Me.Cell9VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell9Volts"
        Me.Cell9VoltsDataGridViewTextBoxColumn.HeaderText = "Cell9Volts"
        Me.Cell9VoltsDataGridViewTextBoxColumn.Name = "Cell9VoltsDataGridViewTextBoxColumn"
        '
        'Cell10VoltsDataGridViewTextBoxColumn
        '
        Me.Cell10VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell10Volts"
        Me.Cell10VoltsDataGridViewTextBoxColumn.HeaderText = "Cell10Volts"
        Me.Cell10VoltsDataGridViewTextBoxColumn.Name = "Cell10VoltsDataGridViewTextBoxColumn"
        '
        'Cell11VoltsDataGridViewTextBoxColumn
        '
        Me.Cell11VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell11Volts"
        Me.Cell11VoltsDataGridViewTextBoxColumn.HeaderText = "Cell11Volts"
        Me.Cell11VoltsDataGridViewTextBoxColumn.Name = "Cell11VoltsDataGridViewTextBoxColumn"
        '
        'Cell12VoltsDataGridViewTextBoxColumn
        '
        Me.Cell12VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell12Volts"
        Me.Cell12VoltsDataGridViewTextBoxColumn.HeaderText = "Cell12Volts"
        Me.Cell12VoltsDataGridViewTextBoxColumn.Name = "Cell12VoltsDataGridViewTextBoxColumn"
        '
        'Cell13VoltsDataGridViewTextBoxColumn
        '
        Me.Cell13VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell13Volts"
        Me.Cell13VoltsDataGridViewTextBoxColumn.HeaderText = "Cell13Volts"
        Me.Cell13VoltsDataGridViewTextBoxColumn.Name = "Cell13VoltsDataGridViewTextBoxColumn"
        '
        'Cell14VoltsDataGridViewTextBoxColumn
        '
        Me.Cell14VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell14Volts"
        Me.Cell14VoltsDataGridViewTextBoxColumn.HeaderText = "Cell14Volts"
        Me.Cell14VoltsDataGridViewTextBoxColumn.Name = "Cell14VoltsDataGridViewTextBoxColumn"
        '
        'Cell15VoltsDataGridViewTextBoxColumn
        '
        Me.Cell15VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell15Volts"
        Me.Cell15VoltsDataGridViewTextBoxColumn.HeaderText = "Cell15Volts"
        Me.Cell15VoltsDataGridViewTextBoxColumn.Name = "Cell15VoltsDataGridViewTextBoxColumn"
        '
        'Cell16VoltsDataGridViewTextBoxColumn
        '
        Me.Cell16VoltsDataGridViewTextBoxColumn.DataPropertyName = "Cell16Volts"
        Me.Cell16VoltsDataGridViewTextBoxColumn.HeaderText = "Cell16Volts"
        Me.Cell16VoltsDataGridViewTextBoxColumn.Name = "Cell16VoltsDataGridViewTextBoxColumn"
        '
        'Cell1IRDataGridViewTextBoxColumn
        '
        Me.Cell1IRDataGridViewTextBoxColumn.DataPropertyName = "Cell1IR"
        Me.Cell1IRDataGridViewTextBoxColumn.HeaderText = "Cell1IR"
        Me.Cell1IRDataGridViewTextBoxColumn.Name = "Cell1IRDataGridViewTextBoxColumn"
        '
        'Cell2IRDataGridViewTextBoxColumn
        '
        Me.Cell2IRDataGridViewTextBoxColumn.DataPropertyName = "Cell2IR"
        Me.Cell2IRDataGridViewTextBoxColumn.HeaderText = "Cell2IR"
        Me.Cell2IRDataGridViewTextBoxColumn.Name = "Cell2IRDataGridViewTextBoxColumn"
        '
        'Cell3IRDataGridViewTextBoxColumn
        '
        Me.Cell3IRDataGridViewTextBoxColumn.DataPropertyName = "Cell3IR"
        Me.Cell3IRDataGridViewTextBoxColumn.HeaderText = "Cell3IR"
        Me.Cell3IRDataGridViewTextBoxColumn.Name = "Cell3IRDataGridViewTextBoxColumn"
        '
        'Cell4IRDataGridViewTextBoxColumn
        '
        Me.Cell4IRDataGridViewTextBoxColumn.DataPropertyName = "Cell4IR"
        Me.Cell4IRDataGridViewTextBoxColumn.HeaderText = "Cell4IR"
        Me.Cell4IRDataGridViewTextBoxColumn.Name = "Cell4IRDataGridViewTextBoxColumn"
        '
        'Cell5IRDataGridViewTextBoxColumn
        '
        Me.Cell5IRDataGridViewTextBoxColumn.DataPropertyName = "Cell5IR"
        Me.Cell5IRDataGridViewTextBoxColumn.HeaderText = "Cell5IR"
        Me.Cell5IRDataGridViewTextBoxColumn.Name = "Cell5IRDataGridViewTextBoxColumn"
        '
        'Cell6IRDataGridViewTextBoxColumn
        '
        Me.Cell6IRDataGridViewTextBoxColumn.DataPropertyName = "Cell6IR"
        Me.Cell6IRDataGridViewTextBoxColumn.HeaderText = "Cell6IR"
        Me.Cell6IRDataGridViewTextBoxColumn.Name = "Cell6IRDataGridViewTextBoxColumn"
        '
        'Cell7IRDataGridViewTextBoxColumn
        '
        Me.Cell7IRDataGridViewTextBoxColumn.DataPropertyName = "Cell7IR"
        Me.Cell7IRDataGridViewTextBoxColumn.HeaderText = "Cell7IR"
        Me.Cell7IRDataGridViewTextBoxColumn.Name = "Cell7IRDataGridViewTextBoxColumn"
        '
        'Cell8IRDataGridViewTextBoxColumn
        '
        Me.Cell8IRDataGridViewTextBoxColumn.DataPropertyName = "Cell8IR"
        Me.Cell8IRDataGridViewTextBoxColumn.HeaderText = "Cell8IR"
        Me.Cell8IRDataGridViewTextBoxColumn.Name = "Cell8IRDataGridViewTextBoxColumn"
        '
        'Cell9IRDataGridViewTextBoxColumn
        '
        Me.Cell9IRDataGridViewTextBoxColumn.DataPropertyName = "Cell9IR"
        Me.Cell9IRDataGridViewTextBoxColumn.HeaderText = "Cell9IR"
        Me.Cell9IRDataGridViewTextBoxColumn.Name = "Cell9IRDataGridViewTextBoxColumn"
        '
        'Cell10IRDataGridViewTextBoxColumn
        '
        Me.Cell10IRDataGridViewTextBoxColumn.DataPropertyName = "Cell10IR"
        Me.Cell10IRDataGridViewTextBoxColumn.HeaderText = "Cell10IR"
        Me.Cell10IRDataGridViewTextBoxColumn.Name = "Cell10IRDataGridViewTextBoxColumn"
        '
        'Cell11IRDataGridViewTextBoxColumn
        '
        Me.Cell11IRDataGridViewTextBoxColumn.DataPropertyName = "Cell11IR"
        Me.Cell11IRDataGridViewTextBoxColumn.HeaderText = "Cell11IR"
        Me.Cell11IRDataGridViewTextBoxColumn.Name = "Cell11IRDataGridViewTextBoxColumn"
        '
        'Cell12IRDataGridViewTextBoxColumn
        '
        Me.Cell12IRDataGridViewTextBoxColumn.DataPropertyName = "Cell12IR"
        Me.Cell12IRDataGridViewTextBoxColumn.HeaderText = "Cell12IR"
        Me.Cell12IRDataGridViewTextBoxColumn.Name = "Cell12IRDataGridViewTextBoxColumn"
        '
        'Cell13IRDataGridViewTextBoxColumn
        '
        Me.Cell13IRDataGridViewTextBoxColumn.DataPropertyName = "Cell13IR"
        Me.Cell13IRDataGridViewTextBoxColumn.HeaderText = "Cell13IR"
        Me.Cell13IRDataGridViewTextBoxColumn.Name = "Cell13IRDataGridViewTextBoxColumn"
        '
        'Cell14IRDataGridViewTextBoxColumn
        '
        Me.Cell14IRDataGridViewTextBoxColumn.DataPropertyName = "Cell14IR"
        Me.Cell14IRDataGridViewTextBoxColumn.HeaderText = "Cell14IR"
        Me.Cell14IRDataGridViewTextBoxColumn.Name = "Cell14IRDataGridViewTextBoxColumn"
        '
        'Cell15IRDataGridViewTextBoxColumn
        '
        Me.Cell15IRDataGridViewTextBoxColumn.DataPropertyName = "Cell15IR"
        Me.Cell15IRDataGridViewTextBoxColumn.HeaderText = "Cell15IR"
        Me.Cell15IRDataGridViewTextBoxColumn.Name = "Cell15IRDataGridViewTextBoxColumn"
        '
        'Cell16IRDataGridViewTextBoxColumn
        '
        Me.Cell16IRDataGridViewTextBoxColumn.DataPropertyName = "Cell16IR"
        Me.Cell16IRDataGridViewTextBoxColumn.HeaderText = "Cell16IR"
        Me.Cell16IRDataGridViewTextBoxColumn.Name = "Cell16IRDataGridViewTextBoxColumn"
        '
        'BP1PWMDataGridViewTextBoxColumn
        '
        Me.BP1PWMDataGridViewTextBoxColumn.DataPropertyName = "BP1PWM"
        Me.BP1PWMDataGridViewTextBoxColumn.HeaderText = "BP1PWM"
        Me.BP1PWMDataGridViewTextBoxColumn.Name = "BP1PWMDataGridViewTextBoxColumn"
        '
        'BP2PWMDataGridViewTextBoxColumn
        '
        Me.BP2PWMDataGridViewTextBoxColumn.DataPropertyName = "BP2PWM"
        Me.BP2PWMDataGridViewTextBoxColumn.HeaderText = "BP2PWM"
        Me.BP2PWMDataGridViewTextBoxColumn.Name = "BP2PWMDataGridViewTextBoxColumn"
        '
        'BP3PWMDataGridViewTextBoxColumn
        '
        Me.BP3PWMDataGridViewTextBoxColumn.DataPropertyName = "BP3PWM"
        Me.BP3PWMDataGridViewTextBoxColumn.HeaderText = "BP3PWM"
        Me.BP3PWMDataGridViewTextBoxColumn.Name = "BP3PWMDataGridViewTextBoxColumn"
        '
        'BP4PWMDataGridViewTextBoxColumn
        '
        Me.BP4PWMDataGridViewTextBoxColumn.DataPropertyName = "BP4PWM"
        Me.BP4PWMDataGridViewTextBoxColumn.HeaderText = "BP4PWM"
        Me.BP4PWMDataGridViewTextBoxColumn.Name = "BP4PWMDataGridViewTextBoxColumn"
        '
        'BP5PWMDataGridViewTextBoxColumn
        '
        Me.BP5PWMDataGridViewTextBoxColumn.DataPropertyName = "BP5PWM"
        Me.BP5PWMDataGridViewTextBoxColumn.HeaderText = "BP5PWM"
        Me.BP5PWMDataGridViewTextBoxColumn.Name = "BP5PWMDataGridViewTextBoxColumn"
        '
        'BP6PWMDataGridViewTextBoxColumn
        '
        Me.BP6PWMDataGridViewTextBoxColumn.DataPropertyName = "BP6PWM"
        Me.BP6PWMDataGridViewTextBoxColumn.HeaderText = "BP6PWM"
        Me.BP6PWMDataGridViewTextBoxColumn.Name = "BP6PWMDataGridViewTextBoxColumn"
        '
        'BP7PWMDataGridViewTextBoxColumn
        '
        Me.BP7PWMDataGridViewTextBoxColumn.DataPropertyName = "BP7PWM"
        Me.BP7PWMDataGridViewTextBoxColumn.HeaderText = "BP7PWM"
        Me.BP7PWMDataGridViewTextBoxColumn.Name = "BP7PWMDataGridViewTextBoxColumn"
        '
        'BP8PWMDataGridViewTextBoxColumn
        '
        Me.BP8PWMDataGridViewTextBoxColumn.DataPropertyName = "BP8PWM"
        Me.BP8PWMDataGridViewTextBoxColumn.HeaderText = "BP8PWM"
        Me.BP8PWMDataGridViewTextBoxColumn.Name = "BP8PWMDataGridViewTextBoxColumn"
        '
        'BP9PWMDataGridViewTextBoxColumn
        '
        Me.BP9PWMDataGridViewTextBoxColumn.DataPropertyName = "BP9PWM"
        Me.BP9PWMDataGridViewTextBoxColumn.HeaderText = "BP9PWM"
        Me.BP9PWMDataGridViewTextBoxColumn.Name = "BP9PWMDataGridViewTextBoxColumn"
        '
        'BP10PWMDataGridViewTextBoxColumn
        '
        Me.BP10PWMDataGridViewTextBoxColumn.DataPropertyName = "BP10PWM"
        Me.BP10PWMDataGridViewTextBoxColumn.HeaderText = "BP10PWM"
        Me.BP10PWMDataGridViewTextBoxColumn.Name = "BP10PWMDataGridViewTextBoxColumn"
        '
        'BP11PWMDataGridViewTextBoxColumn
        '
        Me.BP11PWMDataGridViewTextBoxColumn.DataPropertyName = "BP11PWM"
        Me.BP11PWMDataGridViewTextBoxColumn.HeaderText = "BP11PWM"
        Me.BP11PWMDataGridViewTextBoxColumn.Name = "BP11PWMDataGridViewTextBoxColumn"
        '
        'BP12PWMDataGridViewTextBoxColumn
        '
        Me.BP12PWMDataGridViewTextBoxColumn.DataPropertyName = "BP12PWM"
        Me.BP12PWMDataGridViewTextBoxColumn.HeaderText = "BP12PWM"
        Me.BP12PWMDataGridViewTextBoxColumn.Name = "BP12PWMDataGridViewTextBoxColumn"
        '
        'BP13PWMDataGridViewTextBoxColumn
        '
        Me.BP13PWMDataGridViewTextBoxColumn.DataPropertyName = "BP13PWM"
        Me.BP13PWMDataGridViewTextBoxColumn.HeaderText = "BP13PWM"
        Me.BP13PWMDataGridViewTextBoxColumn.Name = "BP13PWMDataGridViewTextBoxColumn"
        '
        'BP14PWMDataGridViewTextBoxColumn
        '
        Me.BP14PWMDataGridViewTextBoxColumn.DataPropertyName = "BP14PWM"
        Me.BP14PWMDataGridViewTextBoxColumn.HeaderText = "BP14PWM"
        Me.BP14PWMDataGridViewTextBoxColumn.Name = "BP14PWMDataGridViewTextBoxColumn"
        '
        'BP15PWMDataGridViewTextBoxColumn
        '
        Me.BP15PWMDataGridViewTextBoxColumn.DataPropertyName = "BP15PWM"
        Me.BP15PWMDataGridViewTextBoxColumn.HeaderText = "BP15PWM"
        Me.BP15PWMDataGridViewTextBoxColumn.Name = "BP15PWMDataGridViewTextBoxColumn"
        '
        'BP16PWMDataGridViewTextBoxColumn
        '
        Me.BP16PWMDataGridViewTextBoxColumn.DataPropertyName = "BP16PWM"
        Me.BP16PWMDataGridViewTextBoxColumn.HeaderText = "BP16PWM"
        Me.BP16PWMDataGridViewTextBoxColumn.Name = "BP16PWMDataGridViewTextBoxColumn"
        '
        'Debug1DataGridViewTextBoxColumn
        '
        Me.Debug1DataGridViewTextBoxColumn.DataPropertyName = "Debug1"
        Me.Debug1DataGridViewTextBoxColumn.HeaderText = "Debug1"
        Me.Debug1DataGridViewTextBoxColumn.Name = "Debug1DataGridViewTextBoxColumn"
        '
        'Debug2DataGridViewTextBoxColumn
        '
        Me.Debug2DataGridViewTextBoxColumn.DataPropertyName = "Debug2"
        Me.Debug2DataGridViewTextBoxColumn.HeaderText = "Debug2"
        Me.Debug2DataGridViewTextBoxColumn.Name = "Debug2DataGridViewTextBoxColumn"
        '
        'Debug3DataGridViewTextBoxColumn
        '
        Me.Debug3DataGridViewTextBoxColumn.DataPropertyName = "Debug3"
        Me.Debug3DataGridViewTextBoxColumn.HeaderText = "Debug3"
        Me.Debug3DataGridViewTextBoxColumn.Name = "Debug3DataGridViewTextBoxColumn"
        '
        'StartDateTimeDataGridViewTextBoxColumn
        '
        Me.StartDateTimeDataGridViewTextBoxColumn.DataPropertyName = "StartDateTime"
        Me.StartDateTimeDataGridViewTextBoxColumn.HeaderText = "StartDateTime"
        Me.StartDateTimeDataGridViewTextBoxColumn.Name = "StartDateTimeDataGridViewTextBoxColumn"
        '
        'SlaveNumDataGridViewTextBoxColumn1
        '
        Me.SlaveNumDataGridViewTextBoxColumn1.DataPropertyName = "SlaveNum"
        Me.SlaveNumDataGridViewTextBoxColumn1.HeaderText = "SlaveNum"
        Me.SlaveNumDataGridViewTextBoxColumn1.Name = "SlaveNumDataGridViewTextBoxColumn1"
        '
        'PresetLCDDataGridViewTextBoxColumn
        '
        Me.PresetLCDDataGridViewTextBoxColumn.DataPropertyName = "PresetLCD"
        Me.PresetLCDDataGridViewTextBoxColumn.HeaderText = "PresetLCD"
        Me.PresetLCDDataGridViewTextBoxColumn.Name = "PresetLCDDataGridViewTextBoxColumn"
        '
        'NotesDataGridViewTextBoxColumn
        '
        Me.NotesDataGridViewTextBoxColumn.DataPropertyName = "Notes"
        Me.NotesDataGridViewTextBoxColumn.HeaderText = "Notes"
        Me.NotesDataGridViewTextBoxColumn.Name = "NotesDataGridViewTextBoxColumn"
        '
        'SinglePackDataGridViewCheckBoxColumn
        '
        Me.SinglePackDataGridViewCheckBoxColumn.DataPropertyName = "SinglePack"
        Me.SinglePackDataGridViewCheckBoxColumn.HeaderText = "SinglePack"
        Me.SinglePackDataGridViewCheckBoxColumn.Name = "SinglePackDataGridViewCheckBoxColumn"
        '
        'UseNodesDataGridViewCheckBoxColumn
        '
        Me.UseNodesDataGridViewCheckBoxColumn.DataPropertyName = "UseNodes"
        Me.UseNodesDataGridViewCheckBoxColumn.HeaderText = "UseNodes"
        Me.UseNodesDataGridViewCheckBoxColumn.Name = "UseNodesDataGridViewCheckBoxColumn"
        '
        'UseFuelDataGridViewCheckBoxColumn
        '
        Me.UseFuelDataGridViewCheckBoxColumn.DataPropertyName = "UseFuel"
        Me.UseFuelDataGridViewCheckBoxColumn.HeaderText = "UseFuel"
        Me.UseFuelDataGridViewCheckBoxColumn.Name = "UseFuelDataGridViewCheckBoxColumn"
        '
        'GenerateFuelDataGridViewCheckBoxColumn
        '
        Me.GenerateFuelDataGridViewCheckBoxColumn.DataPropertyName = "GenerateFuel"
        Me.GenerateFuelDataGridViewCheckBoxColumn.HeaderText = "GenerateFuel"
        Me.GenerateFuelDataGridViewCheckBoxColumn.Name = "GenerateFuelDataGridViewCheckBoxColumn"
        '
        'ChemistryDataGridViewTextBoxColumn1
        '
        Me.ChemistryDataGridViewTextBoxColumn1.DataPropertyName = "Chemistry"
        Me.ChemistryDataGridViewTextBoxColumn1.HeaderText = "Chemistry"
        Me.ChemistryDataGridViewTextBoxColumn1.Name = "ChemistryDataGridViewTextBoxColumn1"
        '
        'ChgVoltsDataGridViewTextBoxColumn1
        '
        Me.ChgVoltsDataGridViewTextBoxColumn1.DataPropertyName = "ChgVolts"
        Me.ChgVoltsDataGridViewTextBoxColumn1.HeaderText = "ChgVolts"
        Me.ChgVoltsDataGridViewTextBoxColumn1.Name = "ChgVoltsDataGridViewTextBoxColumn1"
        '
        'DschVoltsDataGridViewTextBoxColumn1
        '
        Me.DschVoltsDataGridViewTextBoxColumn1.DataPropertyName = "DschVolts"
        Me.DschVoltsDataGridViewTextBoxColumn1.HeaderText = "DschVolts"
        Me.DschVoltsDataGridViewTextBoxColumn1.Name = "DschVoltsDataGridViewTextBoxColumn1"
        '
        'DschAhrDataGridViewTextBoxColumn
        '
        Me.DschAhrDataGridViewTextBoxColumn.DataPropertyName = "DschAhr"
        Me.DschAhrDataGridViewTextBoxColumn.HeaderText = "DschAhr"
        Me.DschAhrDataGridViewTextBoxColumn.Name = "DschAhrDataGridViewTextBoxColumn"
        '
        'ChgCDataGridViewTextBoxColumn
        '
        Me.ChgCDataGridViewTextBoxColumn.DataPropertyName = "ChgC"
        Me.ChgCDataGridViewTextBoxColumn.HeaderText = "ChgC"
        Me.ChgCDataGridViewTextBoxColumn.Name = "ChgCDataGridViewTextBoxColumn"
        '
        'DschCDataGridViewTextBoxColumn
        '
        Me.DschCDataGridViewTextBoxColumn.DataPropertyName = "DschC"
        Me.DschCDataGridViewTextBoxColumn.HeaderText = "DschC"
        Me.DschCDataGridViewTextBoxColumn.Name = "DschCDataGridViewTextBoxColumn"
        '
        'CellsDataGridViewTextBoxColumn
        '
        Me.CellsDataGridViewTextBoxColumn.DataPropertyName = "Cells"
        Me.CellsDataGridViewTextBoxColumn.HeaderText = "Cells"
        Me.CellsDataGridViewTextBoxColumn.Name = "CellsDataGridViewTextBoxColumn"
        '
        'PSLimitDataGridViewTextBoxColumn
        '
        Me.PSLimitDataGridViewTextBoxColumn.DataPropertyName = "PSLimit"
        Me.PSLimitDataGridViewTextBoxColumn.HeaderText = "PSLimit"
        Me.PSLimitDataGridViewTextBoxColumn.Name = "PSLimitDataGridViewTextBoxColumn"
        '
        'BananasConnectedDataGridViewCheckBoxColumn
        '
        Me.BananasConnectedDataGridViewCheckBoxColumn.DataPropertyName = "BananasConnected"
        Me.BananasConnectedDataGridViewCheckBoxColumn.HeaderText = "BananasConnected"
        Me.BananasConnectedDataGridViewCheckBoxColumn.Name = "BananasConnectedDataGridViewCheckBoxColumn"
        '
        'OptimizedFastChargeDataGridViewCheckBoxColumn
        '
        Me.OptimizedFastChargeDataGridViewCheckBoxColumn.DataPropertyName = "OptimizedFastCharge"
        Me.OptimizedFastChargeDataGridViewCheckBoxColumn.HeaderText = "OptimizedFastCharge"
        Me.OptimizedFastChargeDataGridViewCheckBoxColumn.Name = "OptimizedFastChargeDataGridViewCheckBoxColumn"
        '
        'CRC32DataGridViewTextBoxColumn1
        '
        Me.CRC32DataGridViewTextBoxColumn1.DataPropertyName = "CRC32"
        Me.CRC32DataGridViewTextBoxColumn1.HeaderText = "CRC32"
        Me.CRC32DataGridViewTextBoxColumn1.Name = "CRC32DataGridViewTextBoxColumn1"
        '
        'FirmwareDataGridViewTextBoxColumn2
        '
        Me.FirmwareDataGridViewTextBoxColumn2.DataPropertyName = "Firmware"
        Me.FirmwareDataGridViewTextBoxColumn2.HeaderText = "Firmware"
        Me.FirmwareDataGridViewTextBoxColumn2.Name = "FirmwareDataGridViewTextBoxColumn2"
        '
        'DataIntervalDataGridViewTextBoxColumn
        '
        Me.DataIntervalDataGridViewTextBoxColumn.DataPropertyName = "DataInterval"
        Me.DataIntervalDataGridViewTextBoxColumn.HeaderText = "DataInterval"
        Me.DataIntervalDataGridViewTextBoxColumn.Name = "DataIntervalDataGridViewTextBoxColumn"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "NamePlateAhr"
        Me.DataGridViewTextBoxColumn2.HeaderText = "NamePlateAhr"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'ChargeAhrCyc1DataGridViewTextBoxColumn
        '
        Me.ChargeAhrCyc1DataGridViewTextBoxColumn.DataPropertyName = "ChargeAhrCyc1"
        Me.ChargeAhrCyc1DataGridViewTextBoxColumn.HeaderText = "ChargeAhrCyc1"
        Me.ChargeAhrCyc1DataGridViewTextBoxColumn.Name = "ChargeAhrCyc1DataGridViewTextBoxColumn"
        '
        'DischargeAhrCyc1DataGridViewTextBoxColumn
        '
        Me.DischargeAhrCyc1DataGridViewTextBoxColumn.DataPropertyName = "DischargeAhrCyc1"
        Me.DischargeAhrCyc1DataGridViewTextBoxColumn.HeaderText = "DischargeAhrCyc1"
        Me.DischargeAhrCyc1DataGridViewTextBoxColumn.Name = "DischargeAhrCyc1DataGridViewTextBoxColumn"
        '
        'AvgChgVoltsCyc1DataGridViewTextBoxColumn
        '
        Me.AvgChgVoltsCyc1DataGridViewTextBoxColumn.DataPropertyName = "AvgChgVoltsCyc1"
        Me.AvgChgVoltsCyc1DataGridViewTextBoxColumn.HeaderText = "AvgChgVoltsCyc1"
        Me.AvgChgVoltsCyc1DataGridViewTextBoxColumn.Name = "AvgChgVoltsCyc1DataGridViewTextBoxColumn"
        '
        'AvgChgAmpsCyc1DataGridViewTextBoxColumn
        '
        Me.AvgChgAmpsCyc1DataGridViewTextBoxColumn.DataPropertyName = "AvgChgAmpsCyc1"
        Me.AvgChgAmpsCyc1DataGridViewTextBoxColumn.HeaderText = "AvgChgAmpsCyc1"
        Me.AvgChgAmpsCyc1DataGridViewTextBoxColumn.Name = "AvgChgAmpsCyc1DataGridViewTextBoxColumn"
        '
        'ManualAmpsCyc1DataGridViewCheckBoxColumn
        '
        Me.ManualAmpsCyc1DataGridViewCheckBoxColumn.DataPropertyName = "ManualAmpsCyc1"
        Me.ManualAmpsCyc1DataGridViewCheckBoxColumn.HeaderText = "ManualAmpsCyc1"
        Me.ManualAmpsCyc1DataGridViewCheckBoxColumn.Name = "ManualAmpsCyc1DataGridViewCheckBoxColumn"
        '
        'AvgDschAmpsCyc1DataGridViewTextBoxColumn
        '
        Me.AvgDschAmpsCyc1DataGridViewTextBoxColumn.DataPropertyName = "AvgDschAmpsCyc1"
        Me.AvgDschAmpsCyc1DataGridViewTextBoxColumn.HeaderText = "AvgDschAmpsCyc1"
        Me.AvgDschAmpsCyc1DataGridViewTextBoxColumn.Name = "AvgDschAmpsCyc1DataGridViewTextBoxColumn"
        '
        'AvgDschVoltsCyc1DataGridViewTextBoxColumn
        '
        Me.AvgDschVoltsCyc1DataGridViewTextBoxColumn.DataPropertyName = "AvgDschVoltsCyc1"
        Me.AvgDschVoltsCyc1DataGridViewTextBoxColumn.HeaderText = "AvgDschVoltsCyc1"
        Me.AvgDschVoltsCyc1DataGridViewTextBoxColumn.Name = "AvgDschVoltsCyc1DataGridViewTextBoxColumn"
        '
        'AvgIRCyc1DataGridViewTextBoxColumn
        '
        Me.AvgIRCyc1DataGridViewTextBoxColumn.DataPropertyName = "AvgIRCyc1"
        Me.AvgIRCyc1DataGridViewTextBoxColumn.HeaderText = "AvgIRCyc1"
        Me.AvgIRCyc1DataGridViewTextBoxColumn.Name = "AvgIRCyc1DataGridViewTextBoxColumn"
        '
        'ChgCCyc1DataGridViewTextBoxColumn
        '
        Me.ChgCCyc1DataGridViewTextBoxColumn.DataPropertyName = "ChgCCyc1"
        Me.ChgCCyc1DataGridViewTextBoxColumn.HeaderText = "ChgCCyc1"
        Me.ChgCCyc1DataGridViewTextBoxColumn.Name = "ChgCCyc1DataGridViewTextBoxColumn"
        '
        'DschCCyc1DataGridViewTextBoxColumn
        '
        Me.DschCCyc1DataGridViewTextBoxColumn.DataPropertyName = "DschCCyc1"
        Me.DschCCyc1DataGridViewTextBoxColumn.HeaderText = "DschCCyc1"
        Me.DschCCyc1DataGridViewTextBoxColumn.Name = "DschCCyc1DataGridViewTextBoxColumn"
        '
        'ChargeAhrCyc2DataGridViewTextBoxColumn
        '
        Me.ChargeAhrCyc2DataGridViewTextBoxColumn.DataPropertyName = "ChargeAhrCyc2"
        Me.ChargeAhrCyc2DataGridViewTextBoxColumn.HeaderText = "ChargeAhrCyc2"
        Me.ChargeAhrCyc2DataGridViewTextBoxColumn.Name = "ChargeAhrCyc2DataGridViewTextBoxColumn"
        '
        'DischargeAhrCyc2DataGridViewTextBoxColumn
        '
        Me.DischargeAhrCyc2DataGridViewTextBoxColumn.DataPropertyName = "DischargeAhrCyc2"
        Me.DischargeAhrCyc2DataGridViewTextBoxColumn.HeaderText = "DischargeAhrCyc2"
        Me.DischargeAhrCyc2DataGridViewTextBoxColumn.Name = "DischargeAhrCyc2DataGridViewTextBoxColumn"
        '
        'AvgChgVoltsCyc2DataGridViewTextBoxColumn
        '
        Me.AvgChgVoltsCyc2DataGridViewTextBoxColumn.DataPropertyName = "AvgChgVoltsCyc2"
        Me.AvgChgVoltsCyc2DataGridViewTextBoxColumn.HeaderText = "AvgChgVoltsCyc2"
        Me.AvgChgVoltsCyc2DataGridViewTextBoxColumn.Name = "AvgChgVoltsCyc2DataGridViewTextBoxColumn"
        '
        'AvgChgAmpsCyc2DataGridViewTextBoxColumn
        '
        Me.AvgChgAmpsCyc2DataGridViewTextBoxColumn.DataPropertyName = "AvgChgAmpsCyc2"
        Me.AvgChgAmpsCyc2DataGridViewTextBoxColumn.HeaderText = "AvgChgAmpsCyc2"
        Me.AvgChgAmpsCyc2DataGridViewTextBoxColumn.Name = "AvgChgAmpsCyc2DataGridViewTextBoxColumn"
        '
        'ManualAmpsCyc2DataGridViewCheckBoxColumn
        '
        Me.ManualAmpsCyc2DataGridViewCheckBoxColumn.DataPropertyName = "ManualAmpsCyc2"
        Me.ManualAmpsCyc2DataGridViewCheckBoxColumn.HeaderText = "ManualAmpsCyc2"
        Me.ManualAmpsCyc2DataGridViewCheckBoxColumn.Name = "ManualAmpsCyc2DataGridViewCheckBoxColumn"
        '
        'AvgDschAmpsCyc2DataGridViewTextBoxColumn
        '
        Me.AvgDschAmpsCyc2DataGridViewTextBoxColumn.DataPropertyName = "AvgDschAmpsCyc2"
        Me.AvgDschAmpsCyc2DataGridViewTextBoxColumn.HeaderText = "AvgDschAmpsCyc2"
        Me.AvgDschAmpsCyc2DataGridViewTextBoxColumn.Name = "AvgDschAmpsCyc2DataGridViewTextBoxColumn"
        '
        'AvgDschVoltsCyc2DataGridViewTextBoxColumn
        '
        Me.AvgDschVoltsCyc2DataGridViewTextBoxColumn.DataPropertyName = "AvgDschVoltsCyc2"
        Me.AvgDschVoltsCyc2DataGridViewTextBoxColumn.HeaderText = "AvgDschVoltsCyc2"
        Me.AvgDschVoltsCyc2DataGridViewTextBoxColumn.Name = "AvgDschVoltsCyc2DataGridViewTextBoxColumn"
        '
        'AvgIRCyc2DataGridViewTextBoxColumn
        '
        Me.AvgIRCyc2DataGridViewTextBoxColumn.DataPropertyName = "AvgIRCyc2"
        Me.AvgIRCyc2DataGridViewTextBoxColumn.HeaderText = "AvgIRCyc2"
        Me.AvgIRCyc2DataGridViewTextBoxColumn.Name = "AvgIRCyc2DataGridViewTextBoxColumn"
        '
        'ChgCCyc2DataGridViewTextBoxColumn
        '
        Me.ChgCCyc2DataGridViewTextBoxColumn.DataPropertyName = "ChgCCyc2"
        Me.ChgCCyc2DataGridViewTextBoxColumn.HeaderText = "ChgCCyc2"
        Me.ChgCCyc2DataGridViewTextBoxColumn.Name = "ChgCCyc2DataGridViewTextBoxColumn"
        '
        'ChgMinCyc2DataGridViewTextBoxColumn
        '
        Me.ChgMinCyc2DataGridViewTextBoxColumn.DataPropertyName = "ChgMinCyc2"
        Me.ChgMinCyc2DataGridViewTextBoxColumn.HeaderText = "ChgMinCyc2"
        Me.ChgMinCyc2DataGridViewTextBoxColumn.Name = "ChgMinCyc2DataGridViewTextBoxColumn"
        '
        'DschCCyc2DataGridViewTextBoxColumn
        '
        Me.DschCCyc2DataGridViewTextBoxColumn.DataPropertyName = "DschCCyc2"
        Me.DschCCyc2DataGridViewTextBoxColumn.HeaderText = "DschCCyc2"
        Me.DschCCyc2DataGridViewTextBoxColumn.Name = "DschCCyc2DataGridViewTextBoxColumn"
        '
        'ChargeAhrCycLDataGridViewTextBoxColumn
        '
        Me.ChargeAhrCycLDataGridViewTextBoxColumn.DataPropertyName = "ChargeAhrCycL"
        Me.ChargeAhrCycLDataGridViewTextBoxColumn.HeaderText = "ChargeAhrCycL"
        Me.ChargeAhrCycLDataGridViewTextBoxColumn.Name = "ChargeAhrCycLDataGridViewTextBoxColumn"
        '
        'DischargeAhrCycLDataGridViewTextBoxColumn
        '
        Me.DischargeAhrCycLDataGridViewTextBoxColumn.DataPropertyName = "DischargeAhrCycL"
        Me.DischargeAhrCycLDataGridViewTextBoxColumn.HeaderText = "DischargeAhrCycL"
        Me.DischargeAhrCycLDataGridViewTextBoxColumn.Name = "DischargeAhrCycLDataGridViewTextBoxColumn"
        '
        'AvgChgVoltsCycLDataGridViewTextBoxColumn
        '
        Me.AvgChgVoltsCycLDataGridViewTextBoxColumn.DataPropertyName = "AvgChgVoltsCycL"
        Me.AvgChgVoltsCycLDataGridViewTextBoxColumn.HeaderText = "AvgChgVoltsCycL"
        Me.AvgChgVoltsCycLDataGridViewTextBoxColumn.Name = "AvgChgVoltsCycLDataGridViewTextBoxColumn"
        '
        'AvgChgAmpsCycLDataGridViewTextBoxColumn
        '
        Me.AvgChgAmpsCycLDataGridViewTextBoxColumn.DataPropertyName = "AvgChgAmpsCycL"
        Me.AvgChgAmpsCycLDataGridViewTextBoxColumn.HeaderText = "AvgChgAmpsCycL"
        Me.AvgChgAmpsCycLDataGridViewTextBoxColumn.Name = "AvgChgAmpsCycLDataGridViewTextBoxColumn"
        '
        'ManualAmpsCycLDataGridViewCheckBoxColumn
        '
        Me.ManualAmpsCycLDataGridViewCheckBoxColumn.DataPropertyName = "ManualAmpsCycL"
        Me.ManualAmpsCycLDataGridViewCheckBoxColumn.HeaderText = "ManualAmpsCycL"
        Me.ManualAmpsCycLDataGridViewCheckBoxColumn.Name = "ManualAmpsCycLDataGridViewCheckBoxColumn"
        '
        'AvgDschAmpsCycLDataGridViewTextBoxColumn
        '
        Me.AvgDschAmpsCycLDataGridViewTextBoxColumn.DataPropertyName = "AvgDschAmpsCycL"
        Me.AvgDschAmpsCycLDataGridViewTextBoxColumn.HeaderText = "AvgDschAmpsCycL"
        Me.AvgDschAmpsCycLDataGridViewTextBoxColumn.Name = "AvgDschAmpsCycLDataGridViewTextBoxColumn"
        '
        'AvgDschVoltsCycLDataGridViewTextBoxColumn
        '
        Me.AvgDschVoltsCycLDataGridViewTextBoxColumn.DataPropertyName = "AvgDschVoltsCycL"
        Me.AvgDschVoltsCycLDataGridViewTextBoxColumn.HeaderText = "AvgDschVoltsCycL"
        Me.AvgDschVoltsCycLDataGridViewTextBoxColumn.Name = "AvgDschVoltsCycLDataGridViewTextBoxColumn"
        '
        'AvgIRCycLDataGridViewTextBoxColumn
        '
        Me.AvgIRCycLDataGridViewTextBoxColumn.DataPropertyName = "AvgIRCycL"
        Me.AvgIRCycLDataGridViewTextBoxColumn.HeaderText = "AvgIRCycL"
        Me.AvgIRCycLDataGridViewTextBoxColumn.Name = "AvgIRCycLDataGridViewTextBoxColumn"
        '
        'ChgCCycLDataGridViewTextBoxColumn
        '
        Me.ChgCCycLDataGridViewTextBoxColumn.DataPropertyName = "ChgCCycL"
        Me.ChgCCycLDataGridViewTextBoxColumn.HeaderText = "ChgCCycL"
        Me.ChgCCycLDataGridViewTextBoxColumn.Name = "ChgCCycLDataGridViewTextBoxColumn"
        '
        'DschCCycLDataGridViewTextBoxColumn
        '
        Me.DschCCycLDataGridViewTextBoxColumn.DataPropertyName = "DschCCycL"
        Me.DschCCycLDataGridViewTextBoxColumn.HeaderText = "DschCCycL"
        Me.DschCCycLDataGridViewTextBoxColumn.Name = "DschCCycLDataGridViewTextBoxColumn"
        '
        'CycLastDataGridViewTextBoxColumn
        '
        Me.CycLastDataGridViewTextBoxColumn.DataPropertyName = "CycLast"
        Me.CycLastDataGridViewTextBoxColumn.HeaderText = "CycLast"
        Me.CycLastDataGridViewTextBoxColumn.Name = "CycLastDataGridViewTextBoxColumn"
        '
        'DischargeAhrCycMDataGridViewTextBoxColumn
        '
        Me.DischargeAhrCycMDataGridViewTextBoxColumn.DataPropertyName = "DischargeAhrCycM"
        Me.DischargeAhrCycMDataGridViewTextBoxColumn.HeaderText = "DischargeAhrCycM"
        Me.DischargeAhrCycMDataGridViewTextBoxColumn.Name = "DischargeAhrCycMDataGridViewTextBoxColumn"
        '
        'CycMaxDataGridViewTextBoxColumn
        '
        Me.CycMaxDataGridViewTextBoxColumn.DataPropertyName = "CycMax"
        Me.CycMaxDataGridViewTextBoxColumn.HeaderText = "CycMax"
        Me.CycMaxDataGridViewTextBoxColumn.Name = "CycMaxDataGridViewTextBoxColumn"
        '
        'CyclesDecreasedDataGridViewTextBoxColumn
        '
        Me.CyclesDecreasedDataGridViewTextBoxColumn.DataPropertyName = "CyclesDecreased"
        Me.CyclesDecreasedDataGridViewTextBoxColumn.HeaderText = "CyclesDecreased"
        Me.CyclesDecreasedDataGridViewTextBoxColumn.Name = "CyclesDecreasedDataGridViewTextBoxColumn"
        '
        'PercentRemainingDataGridViewTextBoxColumn
        '
        Me.PercentRemainingDataGridViewTextBoxColumn.DataPropertyName = "PercentRemaining"
        Me.PercentRemainingDataGridViewTextBoxColumn.HeaderText = "PercentRemaining"
        Me.PercentRemainingDataGridViewTextBoxColumn.Name = "PercentRemainingDataGridViewTextBoxColumn"
        '
        'AhrPerCycleDataGridViewTextBoxColumn
        '
        Me.AhrPerCycleDataGridViewTextBoxColumn.DataPropertyName = "AhrPerCycle"
        Me.AhrPerCycleDataGridViewTextBoxColumn.HeaderText = "AhrPerCycle"
        Me.AhrPerCycleDataGridViewTextBoxColumn.Name = "AhrPerCycleDataGridViewTextBoxColumn"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CycleLife80"
        Me.DataGridViewTextBoxColumn3.HeaderText = "CycleLife80"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'RowsCalculatedDataGridViewTextBoxColumn
        '
        Me.RowsCalculatedDataGridViewTextBoxColumn.DataPropertyName = "RowsCalculated"
        Me.RowsCalculatedDataGridViewTextBoxColumn.HeaderText = "RowsCalculated"
        Me.RowsCalculatedDataGridViewTextBoxColumn.Name = "RowsCalculatedDataGridViewTextBoxColumn"
        '
        'CalculatedErrorDataGridViewTextBoxColumn
        '
        Me.CalculatedErrorDataGridViewTextBoxColumn.DataPropertyName = "CalculatedError"
        Me.CalculatedErrorDataGridViewTextBoxColumn.HeaderText = "CalculatedError"
        Me.CalculatedErrorDataGridViewTextBoxColumn.Name = "CalculatedErrorDataGridViewTextBoxColumn"
        '
        'PersetVerDataGridViewTextBoxColumn
        '
        Me.PersetVerDataGridViewTextBoxColumn.DataPropertyName = "PersetVer"
        Me.PersetVerDataGridViewTextBoxColumn.HeaderText = "PersetVer"
        Me.PersetVerDataGridViewTextBoxColumn.Name = "PersetVerDataGridViewTextBoxColumn"
        '
        'LCD1DataGridViewTextBoxColumn1
        '
        Me.LCD1DataGridViewTextBoxColumn1.DataPropertyName = "LCD1"
        Me.LCD1DataGridViewTextBoxColumn1.HeaderText = "LCD1"
        Me.LCD1DataGridViewTextBoxColumn1.Name = "LCD1DataGridViewTextBoxColumn1"
        '
        'LCD2DataGridViewTextBoxColumn1
        '
        Me.LCD2DataGridViewTextBoxColumn1.DataPropertyName = "LCD2"
        Me.LCD2DataGridViewTextBoxColumn1.HeaderText = "LCD2"
        Me.LCD2DataGridViewTextBoxColumn1.Name = "LCD2DataGridViewTextBoxColumn1"
        '
        'RatedCapacityDataGridViewTextBoxColumn1
        '
        Me.RatedCapacityDataGridViewTextBoxColumn1.DataPropertyName = "RatedCapacity"
        Me.RatedCapacityDataGridViewTextBoxColumn1.HeaderText = "RatedCapacity"
        Me.RatedCapacityDataGridViewTextBoxColumn1.Name = "RatedCapacityDataGridViewTextBoxColumn1"
        '
        'CustomFuelDataGridViewCheckBoxColumn1
        '
        Me.CustomFuelDataGridViewCheckBoxColumn1.DataPropertyName = "CustomFuel"
        Me.CustomFuelDataGridViewCheckBoxColumn1.HeaderText = "CustomFuel"
        Me.CustomFuelDataGridViewCheckBoxColumn1.Name = "CustomFuelDataGridViewCheckBoxColumn1"
        '
        'PresetDataDataGridViewImageColumn1
        '
        Me.PresetDataDataGridViewImageColumn1.DataPropertyName = "PresetData"
        Me.PresetDataDataGridViewImageColumn1.HeaderText = "PresetData"
        Me.PresetDataDataGridViewImageColumn1.Name = "PresetDataDataGridViewImageColumn1"
        '
        'PresetDataGridViewTextBoxColumn
        '
        Me.PresetDataGridViewTextBoxColumn.DataPropertyName = "Preset"
        Me.PresetDataGridViewTextBoxColumn.HeaderText = "Preset"
        Me.PresetDataGridViewTextBoxColumn.Name = "PresetDataGridViewTextBoxColumn"
        '
        'LCDDataGridViewTextBoxColumn
        '
        Me.LCDDataGridViewTextBoxColumn.DataPropertyName = "LCD"
        Me.LCDDataGridViewTextBoxColumn.HeaderText = "LCD"
        Me.LCDDataGridViewTextBoxColumn.Name = "LCDDataGridViewTextBoxColumn"
        '
        'DeleteDataGridViewCheckBoxColumn1
        '
        Me.DeleteDataGridViewCheckBoxColumn1.DataPropertyName = "Delete"
        Me.DeleteDataGridViewCheckBoxColumn1.HeaderText = "Delete"
        Me.DeleteDataGridViewCheckBoxColumn1.Name = "DeleteDataGridViewCheckBoxColumn1"
        '
        'DateTimeDataGridViewTextBoxColumn2
        '
        Me.DateTimeDataGridViewTextBoxColumn2.DataPropertyName = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn2.HeaderText = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn2.Name = "DateTimeDataGridViewTextBoxColumn2"
        '
        'FirmwareDataGridViewTextBoxColumn
        '
        Me.FirmwareDataGridViewTextBoxColumn.DataPropertyName = "Firmware"
        Me.FirmwareDataGridViewTextBoxColumn.HeaderText = "Firmware"
        Me.FirmwareDataGridViewTextBoxColumn.Name = "FirmwareDataGridViewTextBoxColumn"
        '
        'ErrorTextDataGridViewTextBoxColumn
        '
        Me.ErrorTextDataGridViewTextBoxColumn.DataPropertyName = "ErrorText"
        Me.ErrorTextDataGridViewTextBoxColumn.HeaderText = "ErrorText"
        Me.ErrorTextDataGridViewTextBoxColumn.Name = "ErrorTextDataGridViewTextBoxColumn"
        '
        'CommentsDataGridViewTextBoxColumn
        '
        Me.CommentsDataGridViewTextBoxColumn.DataPropertyName = "Comments"
        Me.CommentsDataGridViewTextBoxColumn.HeaderText = "Comments"
        Me.CommentsDataGridViewTextBoxColumn.Name = "CommentsDataGridViewTextBoxColumn"
        '
        'ResolutionDataGridViewTextBoxColumn
        '
        Me.ResolutionDataGridViewTextBoxColumn.DataPropertyName = "Resolution"
        Me.ResolutionDataGridViewTextBoxColumn.HeaderText = "Resolution"
        Me.ResolutionDataGridViewTextBoxColumn.Name = "ResolutionDataGridViewTextBoxColumn"
        '
        'PossibleCauseDataGridViewTextBoxColumn
        '
        Me.PossibleCauseDataGridViewTextBoxColumn.DataPropertyName = "PossibleCause"
        Me.PossibleCauseDataGridViewTextBoxColumn.HeaderText = "PossibleCause"
        Me.PossibleCauseDataGridViewTextBoxColumn.Name = "PossibleCauseDataGridViewTextBoxColumn"
        '
        'SerialNumberDataGridViewTextBoxColumn
        '
        Me.SerialNumberDataGridViewTextBoxColumn.DataPropertyName = "SerialNumber"
        Me.SerialNumberDataGridViewTextBoxColumn.HeaderText = "SerialNumber"
        Me.SerialNumberDataGridViewTextBoxColumn.Name = "SerialNumberDataGridViewTextBoxColumn"
        '
        'UserNameDataGridViewTextBoxColumn1
        '
        Me.UserNameDataGridViewTextBoxColumn1.DataPropertyName = "UserName"
        Me.UserNameDataGridViewTextBoxColumn1.HeaderText = "UserName"
        Me.UserNameDataGridViewTextBoxColumn1.Name = "UserNameDataGridViewTextBoxColumn1"
        '
        'BrandNameDataGridViewTextBoxColumn1
        '
        Me.BrandNameDataGridViewTextBoxColumn1.DataPropertyName = "BrandName"
        Me.BrandNameDataGridViewTextBoxColumn1.HeaderText = "BrandName"
        Me.BrandNameDataGridViewTextBoxColumn1.Name = "BrandNameDataGridViewTextBoxColumn1"
        '
        'ChemDataGridViewTextBoxColumn
        '
        Me.ChemDataGridViewTextBoxColumn.DataPropertyName = "Chem"
        Me.ChemDataGridViewTextBoxColumn.HeaderText = "Chem"
        Me.ChemDataGridViewTextBoxColumn.Name = "ChemDataGridViewTextBoxColumn"
        '
        'RunningDataGridViewCheckBoxColumn
        '
        Me.RunningDataGridViewCheckBoxColumn.DataPropertyName = "Running"
        Me.RunningDataGridViewCheckBoxColumn.HeaderText = "Running"
        Me.RunningDataGridViewCheckBoxColumn.Name = "RunningDataGridViewCheckBoxColumn"
        '
        'HasGraphDataGridViewCheckBoxColumn
        '
        Me.HasGraphDataGridViewCheckBoxColumn.DataPropertyName = "HasGraph"
        Me.HasGraphDataGridViewCheckBoxColumn.HeaderText = "HasGraph"
        Me.HasGraphDataGridViewCheckBoxColumn.Name = "HasGraphDataGridViewCheckBoxColumn"
        '
        'IgnoreErrorDataGridViewCheckBoxColumn
        '
        Me.IgnoreErrorDataGridViewCheckBoxColumn.DataPropertyName = "IgnoreError"
        Me.IgnoreErrorDataGridViewCheckBoxColumn.HeaderText = "IgnoreError"
        Me.IgnoreErrorDataGridViewCheckBoxColumn.Name = "IgnoreErrorDataGridViewCheckBoxColumn"
        '
        'ModeDataGridViewTextBoxColumn1
        '
        Me.ModeDataGridViewTextBoxColumn1.DataPropertyName = "Mode"
        Me.ModeDataGridViewTextBoxColumn1.HeaderText = "Mode"
        Me.ModeDataGridViewTextBoxColumn1.Name = "ModeDataGridViewTextBoxColumn1"
        '
        'PresetNumDataGridViewTextBoxColumn
        '
        Me.PresetNumDataGridViewTextBoxColumn.DataPropertyName = "PresetNum"
        Me.PresetNumDataGridViewTextBoxColumn.HeaderText = "PresetNum"
        Me.PresetNumDataGridViewTextBoxColumn.Name = "PresetNumDataGridViewTextBoxColumn"
        '
        'ErrorNumDataGridViewTextBoxColumn
        '
        Me.ErrorNumDataGridViewTextBoxColumn.DataPropertyName = "ErrorNum"
        Me.ErrorNumDataGridViewTextBoxColumn.HeaderText = "ErrorNum"
        Me.ErrorNumDataGridViewTextBoxColumn.Name = "ErrorNumDataGridViewTextBoxColumn"
        '
        'IDNumDataGridViewTextBoxColumn
        '
        Me.IDNumDataGridViewTextBoxColumn.DataPropertyName = "IDNum"
        Me.IDNumDataGridViewTextBoxColumn.HeaderText = "IDNum"
        Me.IDNumDataGridViewTextBoxColumn.Name = "IDNumDataGridViewTextBoxColumn"
        '
        'ErrorCNTDataGridViewTextBoxColumn
        '
        Me.ErrorCNTDataGridViewTextBoxColumn.DataPropertyName = "ErrorCNT"
        Me.ErrorCNTDataGridViewTextBoxColumn.HeaderText = "ErrorCNT"
        Me.ErrorCNTDataGridViewTextBoxColumn.Name = "ErrorCNTDataGridViewTextBoxColumn"
        '
        'SaveCNTDataGridViewTextBoxColumn
        '
        Me.SaveCNTDataGridViewTextBoxColumn.DataPropertyName = "SaveCNT"
        Me.SaveCNTDataGridViewTextBoxColumn.HeaderText = "SaveCNT"
        Me.SaveCNTDataGridViewTextBoxColumn.Name = "SaveCNTDataGridViewTextBoxColumn"
        '
        'ContactInfoDataGridViewTextBoxColumn
        '
        Me.ContactInfoDataGridViewTextBoxColumn.DataPropertyName = "ContactInfo"
        Me.ContactInfoDataGridViewTextBoxColumn.HeaderText = "ContactInfo"
        Me.ContactInfoDataGridViewTextBoxColumn.Name = "ContactInfoDataGridViewTextBoxColumn"
        '
        'IDNumDataGridViewTextBoxColumn1
        '
        Me.IDNumDataGridViewTextBoxColumn1.DataPropertyName = "IDNum"
        Me.IDNumDataGridViewTextBoxColumn1.HeaderText = "IDNum"
        Me.IDNumDataGridViewTextBoxColumn1.Name = "IDNumDataGridViewTextBoxColumn1"
        '
        'DateTimeDataGridViewTextBoxColumn3
        '
        Me.DateTimeDataGridViewTextBoxColumn3.DataPropertyName = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn3.HeaderText = "DateTime"
        Me.DateTimeDataGridViewTextBoxColumn3.Name = "DateTimeDataGridViewTextBoxColumn3"
        '
        'IgnoreErrorDataGridViewCheckBoxColumn1
        '
        Me.IgnoreErrorDataGridViewCheckBoxColumn1.DataPropertyName = "IgnoreError"
        Me.IgnoreErrorDataGridViewCheckBoxColumn1.HeaderText = "IgnoreError"
        Me.IgnoreErrorDataGridViewCheckBoxColumn1.Name = "IgnoreErrorDataGridViewCheckBoxColumn1"
        '
        'FirmwareDataGridViewTextBoxColumn1
        '
        Me.FirmwareDataGridViewTextBoxColumn1.DataPropertyName = "Firmware"
        Me.FirmwareDataGridViewTextBoxColumn1.HeaderText = "Firmware"
        Me.FirmwareDataGridViewTextBoxColumn1.Name = "FirmwareDataGridViewTextBoxColumn1"
        '
        'PCVersionDataGridViewTextBoxColumn
        '
        Me.PCVersionDataGridViewTextBoxColumn.DataPropertyName = "PCVersion"
        Me.PCVersionDataGridViewTextBoxColumn.HeaderText = "PCVersion"
        Me.PCVersionDataGridViewTextBoxColumn.Name = "PCVersionDataGridViewTextBoxColumn"
        '
        'OSVersionDataGridViewTextBoxColumn
        '
        Me.OSVersionDataGridViewTextBoxColumn.DataPropertyName = "OSVersion"
        Me.OSVersionDataGridViewTextBoxColumn.HeaderText = "OSVersion"
        Me.OSVersionDataGridViewTextBoxColumn.Name = "OSVersionDataGridViewTextBoxColumn"
        '
        'CommentsDataGridViewTextBoxColumn1
        '
        Me.CommentsDataGridViewTextBoxColumn1.DataPropertyName = "Comments"
        Me.CommentsDataGridViewTextBoxColumn1.HeaderText = "Comments"
        Me.CommentsDataGridViewTextBoxColumn1.Name = "CommentsDataGridViewTextBoxColumn1"
        '
        'PossibleCauseDataGridViewTextBoxColumn1
        '
        Me.PossibleCauseDataGridViewTextBoxColumn1.DataPropertyName = "PossibleCause"
        Me.PossibleCauseDataGridViewTextBoxColumn1.HeaderText = "PossibleCause"
        Me.PossibleCauseDataGridViewTextBoxColumn1.Name = "PossibleCauseDataGridViewTextBoxColumn1"
        '
        'ResolutionDataGridViewTextBoxColumn1
        '
        Me.ResolutionDataGridViewTextBoxColumn1.DataPropertyName = "Resolution"
        Me.ResolutionDataGridViewTextBoxColumn1.HeaderText = "Resolution"
        Me.ResolutionDataGridViewTextBoxColumn1.Name = "ResolutionDataGridViewTextBoxColumn1"
        '
        'DeleteDataGridViewCheckBoxColumn2
        '
        Me.DeleteDataGridViewCheckBoxColumn2.DataPropertyName = "Delete"
        Me.DeleteDataGridViewCheckBoxColumn2.HeaderText = "Delete"
        Me.DeleteDataGridViewCheckBoxColumn2.Name = "DeleteDataGridViewCheckBoxColumn2"
        '
        'NoDataCNTDataGridViewTextBoxColumn
        '
        Me.NoDataCNTDataGridViewTextBoxColumn.DataPropertyName = "NoDataCNT"
        Me.NoDataCNTDataGridViewTextBoxColumn.HeaderText = "NoDataCNT"
        Me.NoDataCNTDataGridViewTextBoxColumn.Name = "NoDataCNTDataGridViewTextBoxColumn"
        '
        'ExceptionDataGridViewTextBoxColumn
        '
        Me.ExceptionDataGridViewTextBoxColumn.DataPropertyName = "Exception"
        Me.ExceptionDataGridViewTextBoxColumn.HeaderText = "Exception"
        Me.ExceptionDataGridViewTextBoxColumn.Name = "ExceptionDataGridViewTextBoxColumn"
        '
        'DataDataGridViewImageColumn
        '
        Me.DataDataGridViewImageColumn.DataPropertyName = "Data"
        Me.DataDataGridViewImageColumn.HeaderText = "Data"
        Me.DataDataGridViewImageColumn.Name = "DataDataGridViewImageColumn"
        '
        'Cell8mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell8mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell8mOhms"
        Me.Cell8mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell8mOhms"
        Me.Cell8mOhmsDataGridViewTextBoxColumn.Name = "Cell8mOhmsDataGridViewTextBoxColumn"
        '
        'Cell9mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell9mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell9mOhms"
        Me.Cell9mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell9mOhms"
        Me.Cell9mOhmsDataGridViewTextBoxColumn.Name = "Cell9mOhmsDataGridViewTextBoxColumn"
        '
        'Cell10mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell10mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell10mOhms"
        Me.Cell10mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell10mOhms"
        Me.Cell10mOhmsDataGridViewTextBoxColumn.Name = "Cell10mOhmsDataGridViewTextBoxColumn"
        '
        'Cell11mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell11mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell11mOhms"
        Me.Cell11mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell11mOhms"
        Me.Cell11mOhmsDataGridViewTextBoxColumn.Name = "Cell11mOhmsDataGridViewTextBoxColumn"
        '
        'Cell12mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell12mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell12mOhms"
        Me.Cell12mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell12mOhms"
        Me.Cell12mOhmsDataGridViewTextBoxColumn.Name = "Cell12mOhmsDataGridViewTextBoxColumn"
        '
        'Cell13mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell13mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell13mOhms"
        Me.Cell13mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell13mOhms"
        Me.Cell13mOhmsDataGridViewTextBoxColumn.Name = "Cell13mOhmsDataGridViewTextBoxColumn"
        '
        'Cell14mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell14mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell14mOhms"
        Me.Cell14mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell14mOhms"
        Me.Cell14mOhmsDataGridViewTextBoxColumn.Name = "Cell14mOhmsDataGridViewTextBoxColumn"
        '
        'Cell15mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell15mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell15mOhms"
        Me.Cell15mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell15mOhms"
        Me.Cell15mOhmsDataGridViewTextBoxColumn.Name = "Cell15mOhmsDataGridViewTextBoxColumn"
        '
        'Cell16mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell16mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell16mOhms"
        Me.Cell16mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell16mOhms"
        Me.Cell16mOhmsDataGridViewTextBoxColumn.Name = "Cell16mOhmsDataGridViewTextBoxColumn"
        '
        'RechargeableDataGridViewCheckBoxColumn
        '
        Me.RechargeableDataGridViewCheckBoxColumn.DataPropertyName = "Rechargeable"
        Me.RechargeableDataGridViewCheckBoxColumn.HeaderText = "Rechargeable"
        Me.RechargeableDataGridViewCheckBoxColumn.Name = "RechargeableDataGridViewCheckBoxColumn"
        '
        'CycleLife80DataGridViewTextBoxColumn
        '
        Me.CycleLife80DataGridViewTextBoxColumn.DataPropertyName = "CycleLife80"
        Me.CycleLife80DataGridViewTextBoxColumn.HeaderText = "CycleLife80"
        Me.CycleLife80DataGridViewTextBoxColumn.Name = "CycleLife80DataGridViewTextBoxColumn"
        '
        'DeleteDataGridViewCheckBoxColumn
        '
        Me.DeleteDataGridViewCheckBoxColumn.DataPropertyName = "Delete"
        Me.DeleteDataGridViewCheckBoxColumn.HeaderText = "Delete"
        Me.DeleteDataGridViewCheckBoxColumn.Name = "DeleteDataGridViewCheckBoxColumn"
        '
        'DschCRatingDataGridViewTextBoxColumn
        '
        Me.DschCRatingDataGridViewTextBoxColumn.DataPropertyName = "DschCRating"
        Me.DschCRatingDataGridViewTextBoxColumn.HeaderText = "DschCRating"
        Me.DschCRatingDataGridViewTextBoxColumn.Name = "DschCRatingDataGridViewTextBoxColumn"
        '
        'AhrDataGridViewTextBoxColumn
        '
        Me.AhrDataGridViewTextBoxColumn.DataPropertyName = "Ahr"
        Me.AhrDataGridViewTextBoxColumn.HeaderText = "Ahr"
        Me.AhrDataGridViewTextBoxColumn.Name = "AhrDataGridViewTextBoxColumn"
        '
        'CyclesRunDataGridViewTextBoxColumn
        '
        Me.CyclesRunDataGridViewTextBoxColumn.DataPropertyName = "CyclesRun"
        Me.CyclesRunDataGridViewTextBoxColumn.HeaderText = "CyclesRun"
        Me.CyclesRunDataGridViewTextBoxColumn.Name = "CyclesRunDataGridViewTextBoxColumn"
        '
        'AvgOhmsDataGridViewTextBoxColumn
        '
        Me.AvgOhmsDataGridViewTextBoxColumn.DataPropertyName = "AvgOhms"
        Me.AvgOhmsDataGridViewTextBoxColumn.HeaderText = "AvgOhms"
        Me.AvgOhmsDataGridViewTextBoxColumn.Name = "AvgOhmsDataGridViewTextBoxColumn"
        '
        'Cell1OhmsDataGridViewTextBoxColumn
        '
        Me.Cell1OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell1Ohms"
        Me.Cell1OhmsDataGridViewTextBoxColumn.HeaderText = "Cell1Ohms"
        Me.Cell1OhmsDataGridViewTextBoxColumn.Name = "Cell1OhmsDataGridViewTextBoxColumn"
        '
        'Cell2OhmsDataGridViewTextBoxColumn
        '
        Me.Cell2OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell2Ohms"
        Me.Cell2OhmsDataGridViewTextBoxColumn.HeaderText = "Cell2Ohms"
        Me.Cell2OhmsDataGridViewTextBoxColumn.Name = "Cell2OhmsDataGridViewTextBoxColumn"
        '
        'Cell3OhmsDataGridViewTextBoxColumn
        '
        Me.Cell3OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell3Ohms"
        Me.Cell3OhmsDataGridViewTextBoxColumn.HeaderText = "Cell3Ohms"
        Me.Cell3OhmsDataGridViewTextBoxColumn.Name = "Cell3OhmsDataGridViewTextBoxColumn"
        '
        'Cell4OhmsDataGridViewTextBoxColumn
        '
        Me.Cell4OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell4Ohms"
        Me.Cell4OhmsDataGridViewTextBoxColumn.HeaderText = "Cell4Ohms"
        Me.Cell4OhmsDataGridViewTextBoxColumn.Name = "Cell4OhmsDataGridViewTextBoxColumn"
        '
        'Cell5OhmsDataGridViewTextBoxColumn
        '
        Me.Cell5OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell5Ohms"
        Me.Cell5OhmsDataGridViewTextBoxColumn.HeaderText = "Cell5Ohms"
        Me.Cell5OhmsDataGridViewTextBoxColumn.Name = "Cell5OhmsDataGridViewTextBoxColumn"
        '
        'Cell6OhmsDataGridViewTextBoxColumn
        '
        Me.Cell6OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell6Ohms"
        Me.Cell6OhmsDataGridViewTextBoxColumn.HeaderText = "Cell6Ohms"
        Me.Cell6OhmsDataGridViewTextBoxColumn.Name = "Cell6OhmsDataGridViewTextBoxColumn"
        '
        'Cell7OhmsDataGridViewTextBoxColumn
        '
        Me.Cell7OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell7Ohms"
        Me.Cell7OhmsDataGridViewTextBoxColumn.HeaderText = "Cell7Ohms"
        Me.Cell7OhmsDataGridViewTextBoxColumn.Name = "Cell7OhmsDataGridViewTextBoxColumn"
        '
        'Cell8OhmsDataGridViewTextBoxColumn
        '
        Me.Cell8OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell8Ohms"
        Me.Cell8OhmsDataGridViewTextBoxColumn.HeaderText = "Cell8Ohms"
        Me.Cell8OhmsDataGridViewTextBoxColumn.Name = "Cell8OhmsDataGridViewTextBoxColumn"
        '
        'Cell9OhmsDataGridViewTextBoxColumn
        '
        Me.Cell9OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell9Ohms"
        Me.Cell9OhmsDataGridViewTextBoxColumn.HeaderText = "Cell9Ohms"
        Me.Cell9OhmsDataGridViewTextBoxColumn.Name = "Cell9OhmsDataGridViewTextBoxColumn"
        '
        'Cell10OhmsDataGridViewTextBoxColumn
        '
        Me.Cell10OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell10Ohms"
        Me.Cell10OhmsDataGridViewTextBoxColumn.HeaderText = "Cell10Ohms"
        Me.Cell10OhmsDataGridViewTextBoxColumn.Name = "Cell10OhmsDataGridViewTextBoxColumn"
        '
        'Cell11OhmsDataGridViewTextBoxColumn
        '
        Me.Cell11OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell11Ohms"
        Me.Cell11OhmsDataGridViewTextBoxColumn.HeaderText = "Cell11Ohms"
        Me.Cell11OhmsDataGridViewTextBoxColumn.Name = "Cell11OhmsDataGridViewTextBoxColumn"
        '
        'Cell12OhmsDataGridViewTextBoxColumn
        '
        Me.Cell12OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell12Ohms"
        Me.Cell12OhmsDataGridViewTextBoxColumn.HeaderText = "Cell12Ohms"
        Me.Cell12OhmsDataGridViewTextBoxColumn.Name = "Cell12OhmsDataGridViewTextBoxColumn"
        '
        'Cell13OhmsDataGridViewTextBoxColumn
        '
        Me.Cell13OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell13Ohms"
        Me.Cell13OhmsDataGridViewTextBoxColumn.HeaderText = "Cell13Ohms"
        Me.Cell13OhmsDataGridViewTextBoxColumn.Name = "Cell13OhmsDataGridViewTextBoxColumn"
        '
        'Cell14OhmsDataGridViewTextBoxColumn
        '
        Me.Cell14OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell14Ohms"
        Me.Cell14OhmsDataGridViewTextBoxColumn.HeaderText = "Cell14Ohms"
        Me.Cell14OhmsDataGridViewTextBoxColumn.Name = "Cell14OhmsDataGridViewTextBoxColumn"
        '
        'Cell15OhmsDataGridViewTextBoxColumn
        '
        Me.Cell15OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell15Ohms"
        Me.Cell15OhmsDataGridViewTextBoxColumn.HeaderText = "Cell15Ohms"
        Me.Cell15OhmsDataGridViewTextBoxColumn.Name = "Cell15OhmsDataGridViewTextBoxColumn"
        '
        'Cell16OhmsDataGridViewTextBoxColumn
        '
        Me.Cell16OhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell16Ohms"
        Me.Cell16OhmsDataGridViewTextBoxColumn.HeaderText = "Cell16Ohms"
        Me.Cell16OhmsDataGridViewTextBoxColumn.Name = "Cell16OhmsDataGridViewTextBoxColumn"
        '
        'NamePlateAhrDataGridViewTextBoxColumn
        '
        Me.NamePlateAhrDataGridViewTextBoxColumn.DataPropertyName = "NamePlateAhr"
        Me.NamePlateAhrDataGridViewTextBoxColumn.HeaderText = "NamePlateAhr"
        Me.NamePlateAhrDataGridViewTextBoxColumn.Name = "NamePlateAhrDataGridViewTextBoxColumn"
        '
        'CycleLifeDataGridViewTextBoxColumn
        '
        Me.CycleLifeDataGridViewTextBoxColumn.DataPropertyName = "CycleLife"
        Me.CycleLifeDataGridViewTextBoxColumn.HeaderText = "CycleLife"
        Me.CycleLifeDataGridViewTextBoxColumn.Name = "CycleLifeDataGridViewTextBoxColumn"
        '
        'AvgmOhmsDataGridViewTextBoxColumn
        '
        Me.AvgmOhmsDataGridViewTextBoxColumn.DataPropertyName = "AvgmOhms"
        Me.AvgmOhmsDataGridViewTextBoxColumn.HeaderText = "AvgmOhms"
        Me.AvgmOhmsDataGridViewTextBoxColumn.Name = "AvgmOhmsDataGridViewTextBoxColumn"
        '
        'Cell1mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell1mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell1mOhms"
        Me.Cell1mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell1mOhms"
        Me.Cell1mOhmsDataGridViewTextBoxColumn.Name = "Cell1mOhmsDataGridViewTextBoxColumn"
        '
        'Cell2mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell2mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell2mOhms"
        Me.Cell2mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell2mOhms"
        Me.Cell2mOhmsDataGridViewTextBoxColumn.Name = "Cell2mOhmsDataGridViewTextBoxColumn"
        '
        'Cell3mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell3mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell3mOhms"
        Me.Cell3mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell3mOhms"
        Me.Cell3mOhmsDataGridViewTextBoxColumn.Name = "Cell3mOhmsDataGridViewTextBoxColumn"
        '
        'Cell4mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell4mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell4mOhms"
        Me.Cell4mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell4mOhms"
        Me.Cell4mOhmsDataGridViewTextBoxColumn.Name = "Cell4mOhmsDataGridViewTextBoxColumn"
        '
        'Cell5mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell5mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell5mOhms"
        Me.Cell5mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell5mOhms"
        Me.Cell5mOhmsDataGridViewTextBoxColumn.Name = "Cell5mOhmsDataGridViewTextBoxColumn"
        '
        'Cell6mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell6mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell6mOhms"
        Me.Cell6mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell6mOhms"
        Me.Cell6mOhmsDataGridViewTextBoxColumn.Name = "Cell6mOhmsDataGridViewTextBoxColumn"
        '
        'Cell7mOhmsDataGridViewTextBoxColumn
        '
        Me.Cell7mOhmsDataGridViewTextBoxColumn.DataPropertyName = "Cell7mOhms"
        Me.Cell7mOhmsDataGridViewTextBoxColumn.HeaderText = "Cell7mOhms"
        Me.Cell7mOhmsDataGridViewTextBoxColumn.Name = "Cell7mOhmsDataGridViewTextBoxColumn"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 640)
        Me.Controls.Add(Me.LogBox)
        Me.Controls.Add(Me.ChargerTabs)
        Me.Controls.Add(Me.GraphChangedOUT)
        Me.Controls.Add(Me.OEMPasswordOUT)
        Me.Controls.Add(Me.PresetsChangedOUT)
        Me.Controls.Add(Me.ReadingNow)
        Me.Controls.Add(Me.Port1OPEN)
        Me.Controls.Add(Me.CommLabel)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.CommList)
        Me.Controls.Add(Me.UpdateBut)
        Me.Controls.Add(Me.CancelBut)
        Me.Controls.Add(Me.PresetStatus)
        Me.Controls.Add(Me.USBDriverLink)
        Me.Menu = Me.MainMenu1
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PowerLab Touch & Bump Controller"
        CType(Me.ManualPWM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetCh1Cells, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetChg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebPresetsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManualDSCHPWM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorLogBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridPCErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCErrorLogBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GraphBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPPWM7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFirmware.ResumeLayout(False)
        Me.TabSupply.ResumeLayout(False)
        Me.TabPresets.ResumeLayout(False)
        Me.TabIR.ResumeLayout(False)
        Me.TabCell.ResumeLayout(False)
        Me.ChargerTabs.ResumeLayout(False)
        Me.PresetsPanel.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.CellsSPanel.ResumeLayout(False)
        Me.SupplySPanel.ResumeLayout(False)
        Me.SupplyMPanel.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.IRMPanel.ResumeLayout(False)
        Me.IRSPanel.ResumeLayout(False)
        Me.CellsMPanel.ResumeLayout(False)
        Me.TabWeb.ResumeLayout(False)
        Me.TabData.ResumeLayout(False)
        Me.TabErrorLog.ResumeLayout(False)
        Me.TabPCErrorLog.ResumeLayout(False)
        Me.TabInfo.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PresetTabs.ResumeLayout(False)
        Me.CellDetection.ResumeLayout(False)
        Me.Termination.ResumeLayout(False)
        Me.Charge.ResumeLayout(False)
        Me.Discharge.ResumeLayout(False)
        Me.Balance.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.Screens.ResumeLayout(False)
        Me.Fuel.ResumeLayout(False)
        Me.Safety.ResumeLayout(False)
        Me.Properties.ResumeLayout(False)
        Me.TabErrors.ResumeLayout(False)
        Me.LoadedPresetPanel.ResumeLayout(False)
        Me.TabOptions.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabTechnical.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
