' Preset fields are converted between bit storage and editor text, then pushed into the editor's
' controls. A preset's row is found as PStart of the preset number plus 27 in PresetData. The
' custom fuel flag is bit 14 of that row. The Load functions turn that bit into "No"/"Yes" or 0/1,
' and the Save subs turn text or a number back into the bit. PopulatePresetDetails fills every
' editor list from the current PresetSelected, and SetupPropertiesTab rebuilds the properties tab
' from control names in a fixed order; both log how long they took.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.Math
Partial Public Class MainForm
	Inherits System.Windows.Forms.Form


    'preset editor====================================================================================================

    Function LoadCustomFuelRange() As String()
        ' Upper bound 1 gives exactly two entries, index 0 and 1, matching the two values the one
        ' stored bit can hold.
        Dim s(1) As String
        'our charger only handles only no or yes
        s(0) = "No"
        s(1) = "Yes"
        LoadCustomFuelRange = s
    End Function

    Function LoadCustomFuelText() As String
        Dim P As Short
        Dim n As Short
        Dim Str As String
        '*** based on the stored data, in the table create the text version
        P = PStart(PresetSelected) + 27
        Str = ""
        n = 0

        ' Single is used because 2 ^ n yields a Double; with Option Strict Off the sum is
        ' converted implicitly.
        Dim tot As Single = 0
        ' The loop runs once, for bit 14 only, with n = 0, so a set bit adds 2 ^ 0 = 1 and tot
        ' ends as 0 or 1.
        For b As Short = 14 To 14
            If PresetData(P, b) Then tot += 2 ^ n
            n += 1
        Next b
        ' Select Case True takes the first case whose condition is True: tot 0 gives "No", tot 1
        ' gives "Yes".
        Select Case True
            Case tot = 0
                Str = "No"
            Case tot = 1
                Str = "Yes"
            ' Any other total shows "Unknown" and sets PresetErrorText as a side effect, which the
            ' caller can read after loading.
            Case True
                Str = "Unknown"
                PresetErrorText = "Unknown Custom Fuel Table"
        End Select
        LoadCustomFuelText = Str
    End Function
    ''' <summary>
    ''' Same bit decoding as LoadCustomFuelText, but for any preset number PNum rather than
    ''' PresetSelected, and it returns the number instead of text.
    ''' </summary>
    Function LoadCustomFuelVal(ByVal PNum As Short) As Integer
        Dim P As Short
        Dim n As Short
        Dim Str As String
        Dim tot As Integer
        '*** based on the stored data, in the table create the text version
        P = PStart(PNum) + 27
        Str = ""
        n = 0
        tot = 0
        For b As Short = 14 To 14
            ' A set bit 14 adds 2 ^ 0 = 1, converted implicitly to Integer, so the result is 0 or
            ' 1.
            If PresetData(P, b) Then tot += 2 ^ n
            n += 1
        Next b
        LoadCustomFuelVal = tot
    End Function


    ''' <summary>
    ''' Stores the value from Inttobin's first element into bit 14 of the selected preset's row; the
    ''' loader gives that bit weight 1.
    ''' </summary>
    Sub SaveCustomFuelVal(ByVal X As Integer)
        Dim W(16) As Boolean
        Dim b As Short
        Dim n As Short
        Dim p As Short

        ' The array returned by Inttobin replaces the one just declared, so the declared size of W
        ' does not limit what is read here.
        W = Inttobin(X)

        p = PStart(PresetSelected) + 27
        n = 0
        For b = 14 To 14
            ' Only W(0) is written, since the loop covers one bit. Any other elements of X's
            ' conversion are not stored.
            PresetData(p, b) = W(n)
            n = n + 1
        Next b
    End Sub
    'Custom Fuel Table
    Sub SaveCustomFuel(ByVal Str As String)
        Dim W(16) As Boolean
        Dim b As Short
        Dim n As Short
        Dim p As Short
        Dim X As Integer

        ' Text is mapped to the number the bit encodes: "No" becomes 0 and "Yes" becomes 1. The
        ' strings must match exactly, including case.
        Select Case True
            Case Str = "No"
                X = 0
            Case Str = "Yes"
                X = 1
            ' Unrecognised text stores 0 ("No") and records PresetErrorText, so the bit is still
            ' written to a defined value.
            Case Else
                X = 0
                PresetErrorText = "Unknown Use Fuel Table"
        End Select


        W = Inttobin(X)

        ' The write targets PresetSelected, the same row that LoadCustomFuelText reads, so a save
        ' followed by a load round-trips "No" or "Yes".
        p = PStart(PresetSelected) + 27
        n = 0
        For b = 14 To 14
            PresetData(p, b) = W(n)
            n = n + 1
        Next b
    End Sub

    ''' <summary>
    ''' Every list is refreshed from PresetData, so PresetSelected must be set and the data loaded
    ''' before this is called. Loaders may set PresetErrorText along the way.
    ''' </summary>
    Public Sub PopulatePresetDetails()
        Dim s As Stopwatch

        ' The timing covers every loader call below and is written to the log box when they
        ' finish.
        s = New Stopwatch
        s.Start()
        OptimizationList.Text = LoadOptimizationText()
        PowerModeList.Text = LoadPowerModeText()
        ChargeAmpsList.Text = LoadChargeAmpsText()
        FrequencyList.Text = LoadFrequencyText()
        Inc5mAList.Text = LoadInc5mAText()
        BalanceModeList.Text = LoadBalanceModeText()
        LockPresetList.Text = LoadLockPresetText()
        ShowValidatedList.Text = LoadValidatedText(PresetSelected)
        CyclesList.Text = LoadCyclesText()
        ChargeVoltsList.Text = LoadChargeVoltsText()
        Add8mVList.Text = LoadAdd8mVText()
        MaxAutoChgRateList.Text = LoadMaxAutoChgRateText()
        DischargeVoltsList.Text = LoadDischargeVoltsText()
        PackCapacityList.Text = LoadPackCapacityText()
        CellsList.Text = LoadCellsText()
        StartPacksList.Text = LoadStartPacksText(PresetSelected)
        TermModeList.Text = LoadTermModeText()
        SafetyChgMaxList.Text = LoadSafetyChgMaxText()
        SafetyChgDiffList.Text = LoadSafetyChgDiffText()
        DischargeAmpsList.Text = LoadDischargeAmpsText()
        CVTerminationList.Text = LoadCVTerminationText()
        ManualTermList.Text = LoadManualTermText(PresetSelected)
        BalanceSpeed16xList.Text = LoadBalanceSpeed16xText()
        BalanceStartVoltsList.Text = LoadBalanceStartVoltsText()
        BalAmpsLimitList.Text = LoadBalAmpsLimitText()
        BalSetPointList.Text = LoadBalSetPointText()
        MaxAmpsList.Text = LoadMaxAmpsText()
        ChgTimeOutList.Text = LoadChgTimeOutText()
        CellDetectMaxVList.Text = LoadCellDetectMaxVText()
        AutoDetectMaxVList.Text = LoadAutoDetectMaxVText()
        CellDetectMinVList.Text = LoadCellDetectMinVText()
        PeakDetSkipMinList.Text = LoadPeakDetSkipMinText()
        FallbackVoltsList.Text = LoadFallbackVoltsText()
        TrickleCurrentList.Text = LoadTrickleCurrentText()
        UnbalCellLimitList.Text = LoadUnbalCellLimitText()
        UnbalAutoCellLimitList.Text = LoadUnbalAutoCellLimitText()
        BeepAtList.Text = LoadBeepAtText()
        CellOverVoltageList.Text = LoadCellOverVoltageText()
        LowVoltRestoreList.Text = LoadLowVoltRestoreText()
        DischargeModeList.Text = LoadDischargeModeText()
        DischargeProfileList.Text = LoadDischargeProfileText()

        CreatedONList.Text = LoadCreatedONText(PresetSelected)
        VersionList.Text = LoadVersionText(PresetSelected)

        AutoAmpsModeList.Text = LoadAutoAmpsModeText()
        ZeroChargeList.Text = LoadZeroChargeText()
        BalanceCSETList.Text = LoadBalanceCSETText()
        MaxAutoAmpsList.Text = LoadMaxAutoAmpsText()
        StartAutoAmpsList.Text = LoadStartAutoAmpsText()
        RequireNodesList.Text = LoadRequireNodesText()
        StoreChgDschList.Text = LoadStoreChgDschText()
        CCCVDschList.Text = LoadCCCVDschText()
        EndDischargeList.Text = LoadEndDischargeText()
        CoolDownList.Text = LoadCoolDownText()
        NiCdDetectionList.Text = LoadNiCdDetectionText()
        ErrorAmpsChangeList.Text = LoadErrorAmpsChangeText()
        DschTimeOutList.Text = LoadDschTimeOutText(PresetSelected)
        ' The twelve screens, 0 to 11, each get a hide setting and an example text, both taken
        ' from PresetSelected.
        Screen0HideList.Text = LoadScreenHideText(PresetSelected, 0)
        Screen1HideList.Text = LoadScreenHideText(PresetSelected, 1)
        Screen2HideList.Text = LoadScreenHideText(PresetSelected, 2)
        Screen3HideList.Text = LoadScreenHideText(PresetSelected, 3)
        Screen4HideList.Text = LoadScreenHideText(PresetSelected, 4)
        Screen5HideList.Text = LoadScreenHideText(PresetSelected, 5)
        Screen6HideList.Text = LoadScreenHideText(PresetSelected, 6)
        Screen7HideList.Text = LoadScreenHideText(PresetSelected, 7)
        Screen8HideList.Text = LoadScreenHideText(PresetSelected, 8)
        Screen9HideList.Text = LoadScreenHideText(PresetSelected, 9)
        Screen10HideList.Text = LoadScreenHideText(PresetSelected, 10)
        Screen11HideList.Text = LoadScreenHideText(PresetSelected, 11)
        Screen0Example.Text = LoadScreenText(PresetSelected, 0)
        Screen1Example.Text = LoadScreenText(PresetSelected, 1)
        Screen2Example.Text = LoadScreenText(PresetSelected, 2)
        Screen3Example.Text = LoadScreenText(PresetSelected, 3)
        Screen4Example.Text = LoadScreenText(PresetSelected, 4)
        Screen5Example.Text = LoadScreenText(PresetSelected, 5)
        Screen6Example.Text = LoadScreenText(PresetSelected, 6)
        Screen7Example.Text = LoadScreenText(PresetSelected, 7)
        Screen8Example.Text = LoadScreenText(PresetSelected, 8)
        Screen9Example.Text = LoadScreenText(PresetSelected, 9)
        Screen10Example.Text = LoadScreenText(PresetSelected, 10)
        Screen11Example.Text = LoadScreenText(PresetSelected, 11)
        ' The fuel table entries are passed their percentage steps 0, 10, ... 100 as arguments
        ' rather than a preset number.
        FuelTable0List.Text = LoadFuelTableText(0)
        FuelTable10List.Text = LoadFuelTableText(10)
        FuelTable20List.Text = LoadFuelTableText(20)
        FuelTable30List.Text = LoadFuelTableText(30)
        FuelTable40List.Text = LoadFuelTableText(40)
        FuelTable50List.Text = LoadFuelTableText(50)
        FuelTable60List.Text = LoadFuelTableText(60)
        FuelTable70List.Text = LoadFuelTableText(70)
        FuelTable80List.Text = LoadFuelTableText(80)
        FuelTable90List.Text = LoadFuelTableText(90)
        FuelTable100List.Text = LoadFuelTableText(100)
        ChgOffsetList.Text = LoadChgOffsetText()
        BalChargeList.Text = LoadBalChargeText()
        BalDischargeList.Text = LoadBalDischargeText()
        BalDeadBandList.Text = LoadBalDeadBandText()
        VGain2PList.Text = LoadVGain2PText()
        LowVoltRestoreAList.Text = LoadLowVoltRestoreAText()
        LowVoltTimeList.Text = LoadLowVoltTimeText(PresetSelected)
        SafetyChgAmpsList.Text = LoadSafetyChgAmpsText()
        SafetyChgStopList.Text = LoadSafetyChgStopText()
        ChemistryList.Text = LoadChemistryText(PresetSelected)
        ChecksumList.Text = LoadChecksumText(PresetSelected)
        RequireBalanceDoneList.Text = LoadRequireBalanceDoneText()
        ReduceFallbackList.Text = LoadReduceFallbackText()
        RequireChgVoltsList.Text = LoadRequireChgVoltsText()
        CVBadPackList.Text = LoadCVBadPackText()
        CVTimeoutList.Text = LoadCVTimeoutText(PresetSelected)
        VerifyCellsMinutesList.Text = LoadVerifyCellsMinutesText()
        StopCellsChangeList.Text = LoadStopCellsChangeText()
        TrickleTimeoutList.Text = LoadTrickleTimeoutText()
        TrickleOnlyList.Text = LoadTrickleOnlyText()
        AutoTrickleList.Text = LoadAutoTrickleText()
        FastAvgChgList.Text = LoadFastAvgChgText()
        FastAvgDschList.Text = LoadFastAvgDschText()
        ColdWeatherTempList.Text = LoadColdWeatherTempText(PresetSelected)
        ColdWeatherVoltsList.Text = LoadColdWeatherVoltsText(PresetSelected)
        UseFuelList.Text = LoadUseFuelText()
        ' The custom fuel flag is the last field shown, decoded from bit 14 as above.
        CustomFuelList.Text = LoadCustomFuelText()
        s.Stop()
        WriteLogBox("PopulatePresetDetails " & PresetSelected.ToString & "  " & s.ElapsedMilliseconds.ToString & "mS")
    End Sub


    ''' <summary>
    ''' The properties tab is rebuilt from scratch: existing controls are removed first, so repeated
    ''' calls do not pile up duplicates.
    ''' </summary>
    Public Sub SetupPropertiesTab()
        Dim s As Stopwatch

        s = New Stopwatch
        s.Start()
        RemoveControlsFromProperties()
        'this needs to be manually setup by adding the controls here in Row/Column order
        AddControlToProperties("Optimization")
        AddControlToProperties("StartPacks")
        AddControlToProperties("AutoChgRate")
        'right side
        AddControlToProperties("ChargeAmps")
        AddControlToProperties("ChargeVolts")
        AddControlToProperties("CVTermination")
        AddControlToProperties("BeepAt")
        AddControlToProperties("BalCharge")
        AddControlToProperties("ColdWeatherTemp")

        AddControlToProperties("TrickleCurrent")
        AddControlToProperties("TrickleTimeout")
        AddControlToProperties("FallbackVolts")
        AddControlToProperties("PeakDetSkipMin")

        'right side  'number of double columns
        AddControlToProperties("DischargeAmps")
        AddControlToProperties("DischargeMode")
        AddControlToProperties("DischargeVolts")
        AddControlToProperties("Cycles")

        AddControlToProperties("CoolDown")
        AddControlToProperties("EndDischarge")

        ' LockPreset is placed last. The stopwatch below then logs how long the rebuild took in
        ' milliseconds.
        AddControlToProperties("LockPreset")
        s.Stop()
        WriteLogBox("SetupPropertiesTab " & s.ElapsedMilliseconds.ToString & "mS")
    End Sub

End Class
