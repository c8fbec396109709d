' Decides which preset-detail rows on the form are shown and applies that choice to the controls'
' Visible and Tag properties. The inputs are the selected preset's chemistry code, the Advanced
' checkbox, a developer flag and per-screen safety values. FilterPresetDetails first reduces the
' inputs to six Booleans and compares them with the Old* fields left by the previous call. The
' result of that comparison goes into DetailsVisibleChanged, and the Old* fields are overwritten
' before any control is touched. Only when the caller forces it, or a flag differs, does it derive
' one value per field and apply it, first to Visible and then to Tag. The elapsed time is logged
' on every call, whether or not controls were updated.
Option Explicit On

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System
Imports System.Drawing

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Form"
    ''' <summary>
    ''' ForceChange True makes the method reapply every control's visibility even when none of the
    ''' six tracked flags moved. Pass it after anything changes a result the Old* fields do not
    ''' cover, such as the per-preset screen safety values read inside the If. PresetSelected must
    ''' already point at the preset to display, because every chemistry and screen lookup here reads
    ''' it.
    ''' </summary>
    Public Sub FilterPresetDetails(ByVal ForceChange As Boolean)
        ' Starts False and is replaced two lines down by the chemistry test, so its initial value
        ' never reaches any rule.
        Dim ShowLead As Boolean = False
        ' Chemistry codes 6 and 7 both count as NiCd. VB's Or does not short-circuit, so both
        ' LoadChemistryVal lookups run on every call, even when the first one already matches.
        Dim ShowNiCd As Boolean = LoadChemistryVal(PresetSelected) = 6 Or LoadChemistryVal(PresetSelected) = 7
        ' Only code 8 selects the lead rules. Any other code, for example 12, leaves ShowLead
        ' False, so rules such as trickle timeout then depend on the NiCd test alone.
        ShowLead = (LoadChemistryVal(PresetSelected) = 8)
        ' This local shadows the form member of the same name, which is why the member is reached
        ' through Me. The local is True only when the developer flag and the Advanced box are both
        ' set, so unchecking Advanced hides every developer-only row even for a developer.
        Dim ShowDeveloper As Boolean = (Me.ShowDeveloper And AdvancedProperties.Checked)
        ' Only code 12 sets ShowC5Li, and among the field rules only ZeroCharge uses it.
        Dim ShowC5Li = (LoadChemistryVal(PresetSelected) = 12)
        ' The Advanced box is read live each call. Toggling it takes effect only when this method
        ' runs again, where the OldAdvanced comparison notices the change.
        Dim ShowAdvanced As Boolean = AdvancedProperties.Checked
        ' Always True, so every rule that ands it in reduces to its other terms; for example,
        ' ShowTrickleTimeout becomes simply NiCd-or-lead. It still takes part in change detection
        ' through OldCommon.
        Dim ShowCommon As Boolean = True
        ' Times the whole call, including the path where the refresh is skipped, for the log line
        ' at the end.
        Dim t As System.Diagnostics.Stopwatch = New System.Diagnostics.Stopwatch()
        t.Start()
        ' Compares each flag just computed with the value from the previous call, and any single
        ' difference sets DetailsVisibleChanged. Moving from a code-6 preset to a code-7 preset
        ' changes nothing here, because both give ShowNiCd True, so unless forced the controls
        ' keep their current state. The result is stored in a form field, so it remains set after
        ' this method returns.
        DetailsVisibleChanged = (ShowNiCd <> OldNicad) Or (ShowLead <> OldLead) Or (ShowC5Li <> OldC5Li) Or (ShowDeveloper <> OldDEV Or ShowAdvanced <> OldAdvanced Or ShowCommon <> OldCommon)
        ' The Old* fields are refreshed before the If, so they hold this call's flags even when
        ' the update is skipped. The next call compares against these stored flags, not against
        ' what the controls currently show.
        OldNicad = ShowNiCd
        OldLead = ShowLead
        OldDEV = ShowDeveloper
        OldAdvanced = ShowAdvanced
        OldCommon = ShowCommon
        OldC5Li = ShowC5Li
        ' The whole derive-and-apply block runs only here. When neither condition holds, the
        ' method does nothing but log its timing.
        If ForceChange Or DetailsVisibleChanged Then
            ' A forced refresh also sets DetailsVisibleChanged, so any code reading the field
            ' afterwards treats it the same as a real flag change.
            DetailsVisibleChanged = True

            ' Fixed True, so every screen hide list, example and number control is made visible
            ' and tagged True on each refresh.
            Dim ShowParameter As Boolean = True
            ' A screen's list is shown if developer mode is on, if OEMPassword is non-empty, or if
            ' LoadScreenSafety returns False for that screen index of the current preset. For
            ' example, with developer mode off and no OEMPassword, a screen whose safety value is
            ' True keeps its list hidden. Indices 0 to 11 each get their own lookup, twelve calls
            ' per refresh.
            Dim ShowScreen0 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 0)
            Dim ShowScreen1 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 1)
            Dim ShowScreen2 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 2)
            Dim ShowScreen3 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 3)
            Dim ShowScreen4 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 4)
            Dim ShowScreen5 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 5)
            Dim ShowScreen6 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 6)
            Dim ShowScreen7 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 7)
            Dim ShowScreen8 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 8)
            Dim ShowScreen9 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 9)
            Dim ShowScreen10 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 10)
            Dim ShowScreen11 As Boolean = ShowDeveloper Or OEMPassword <> "" Or Not LoadScreenSafety(PresetSelected, 11)

            ' From here, each field's rule falls into one of three tiers: always shown
            ' (ShowCommon), shown only with Advanced checked, or shown only in developer mode.
            ' Some rules are further narrowed by chemistry.
            Dim ShowFrequency As Boolean = ShowAdvanced
            Dim ShowInc5mA As Boolean = ShowCommon
            ' Trickle current appears for NiCd (codes 6 and 7) and lead (code 8). A code-12 preset
            ' leaves it hidden whatever the Advanced box says.
            Dim ShowTrickleCurrent As Boolean = (ShowNiCd Or ShowLead) And ShowCommon
            ' The chemistry test is the inverse of trickle current: hidden for NiCd and lead, and
            ' shown for other codes only when Advanced is checked.
            Dim ShowStoreChgDsch As Boolean = (Not ShowNiCd) And (Not ShowLead) And ShowAdvanced
            Dim ShowCCCVDsch As Boolean = ShowAdvanced
            Dim ShowEndDischarge As Boolean = ShowCommon
            Dim ShowCoolDown As Boolean = ShowCommon
            Dim ShowDischargeMode As Boolean = ShowCommon
            Dim ShowDischargeProfile As Boolean = ShowAdvanced

            ' Pack capacity and use-fuel follow the Advanced box, while custom fuel on the next
            ' line needs developer mode.
            Dim ShowPackCapacity As Boolean = ShowAdvanced
            Dim ShowCustomFuel As Boolean = ShowDeveloper
            Dim ShowUseFuel As Boolean = ShowAdvanced
            Dim ShowCellOverVoltage As Boolean = ShowDeveloper
            ' Worked case: code 12 with Advanced checked gives (True Or False) And True, so the
            ' zero-charge row shows. The same preset with Advanced unchecked, or a code-8 preset,
            ' hides it.
            Dim ShowZeroCharge As Boolean = (ShowC5Li Or ShowNiCd) And ShowAdvanced
            Dim ShowCells As Boolean = ShowCommon
            Dim ShowLockPreset As Boolean = ShowCommon
            Dim ShowStartPacks As Boolean = ShowCommon
            Dim ShowChemistry As Boolean = ShowDeveloper
            Dim ShowMaxAutoChgRate As Boolean = ShowDeveloper
            Dim ShowChargeAmps As Boolean = ShowCommon
            Dim ShowOptimization As Boolean = ShowDeveloper
            ' Charge volts is hidden only for NiCd. Lead and every other code keep it, since
            ' ShowCommon is always True.
            Dim ShowChargeVolts As Boolean = (Not ShowNiCd) And ShowCommon
            Dim ShowAdd8mV As Boolean = ShowDeveloper
            Dim ShowSafetyChgAmps As Boolean = ShowDeveloper
            Dim ShowSafetyChgStop As Boolean = ShowCommon
            ' Cold-weather volts needs Advanced and is hidden for lead. Cold-weather temperature
            ' on the next line is a common row hidden for both NiCd and lead.
            Dim ShowColdWeatherVolts As Boolean = ShowAdvanced And (Not ShowLead)
            Dim ShowColdWeatherTemp As Boolean = (Not ShowNiCd) And ShowCommon And (Not ShowLead)
            ' The three low-voltage rows share one rule: non-NiCd presets with Advanced checked.
            ' Because each has its own variable, changing one rule leaves the other two as they
            ' are.
            Dim ShowLowVoltageRestoreA As Boolean = (Not ShowNiCd) And ShowAdvanced
            Dim ShowLowVoltageRestore As Boolean = (Not ShowNiCd) And ShowAdvanced
            Dim ShowLowVoltageTime As Boolean = (Not ShowNiCd) And ShowAdvanced
            ' Trickle-only needs both NiCd and Advanced, whereas auto-trickle on the next line
            ' needs only NiCd.
            Dim ShowTrickleOnly As Boolean = ShowNiCd And ShowAdvanced
            Dim ShowAutoTrickle As Boolean = ShowNiCd And ShowCommon
            Dim ShowFastAvgChg As Boolean = ShowAdvanced
            Dim ShowFastAvgDsch As Boolean = ShowDeveloper
            ' Same rule as trickle current: NiCd or lead, with no dependence on the Advanced box.
            Dim ShowTrickleTimeout As Boolean = (ShowNiCd Or ShowLead) And ShowCommon
            Dim ShowDischargeAmps As Boolean = ShowCommon
            Dim ShowDischargeVolts As Boolean = ShowCommon
            Dim ShowCycles As Boolean = ShowCommon
            Dim ShowDschTimeOut As Boolean = ShowAdvanced
            ' Beep-at is a common row hidden only for NiCd presets.
            Dim ShowBeepAt As Boolean = (Not ShowNiCd) And ShowCommon
            ' Auto-amps mode is developer-only, while its start and max values on the next two
            ' lines follow Advanced, so an Advanced user sees the limits without the mode.
            Dim ShowAutoAmpsMode As Boolean = ShowDeveloper
            Dim ShowStartAutoAmps As Boolean = ShowAdvanced
            Dim ShowMaxAutoAmps As Boolean = ShowAdvanced
            ' The eleven fuel-table rows, 0 to 100 in steps of 10, all follow the Advanced box
            ' together.
            Dim ShowFuelTable0 As Boolean = ShowAdvanced
            Dim ShowFuelTable10 As Boolean = ShowAdvanced
            Dim ShowFuelTable20 As Boolean = ShowAdvanced
            Dim ShowFuelTable30 As Boolean = ShowAdvanced
            Dim ShowFuelTable40 As Boolean = ShowAdvanced
            Dim ShowFuelTable50 As Boolean = ShowAdvanced
            Dim ShowFuelTable60 As Boolean = ShowAdvanced
            Dim ShowFuelTable70 As Boolean = ShowAdvanced
            Dim ShowFuelTable80 As Boolean = ShowAdvanced
            Dim ShowFuelTable90 As Boolean = ShowAdvanced
            Dim ShowFuelTable100 As Boolean = ShowAdvanced
            Dim ShowNiCdDetection As Boolean = ShowDeveloper
            Dim ShowErrorAmpsChange As Boolean = ShowAdvanced
            Dim ShowChgOffset As Boolean = ShowAdvanced
            Dim ShowUnbalCellLimit As Boolean = ShowDeveloper
            Dim ShowUnbalAutoCellLimit As Boolean = ShowDeveloper
            Dim ShowVerifyCellsMinutes As Boolean = ShowAdvanced
            Dim ShowStopCellsChange As Boolean = ShowDeveloper
            Dim ShowCellDetectMaxV As Boolean = ShowDeveloper
            Dim ShowAutoDetectMaxV As Boolean = ShowDeveloper
            Dim ShowCellDetectMinV As Boolean = ShowDeveloper
            Dim ShowBalanceMode As Boolean = ShowAdvanced
            Dim ShowSafetyChgMax As Boolean = ShowDeveloper
            Dim ShowSafetyChgDiff As Boolean = ShowDeveloper

            ' Most balancing rows follow Advanced. BalCharge and BalDischarge also require a
            ' non-NiCd preset.
            Dim ShowBalanceSpeed16X As Boolean = ShowAdvanced
            Dim ShowBalanceStartVolts As Boolean = ShowAdvanced
            Dim ShowBalSetPoint As Boolean = ShowAdvanced
            ' Balanced charge is a common row for non-NiCd presets, but balanced discharge on the
            ' next line needs Advanced as well.
            Dim ShowBalCharge As Boolean = (Not ShowNiCd) And ShowCommon
            Dim ShowBalDischarge As Boolean = (Not ShowNiCd) And ShowAdvanced
            Dim ShowBalDeadBand As Boolean = ShowAdvanced
            Dim ShowBalAmpsLimit As Boolean = ShowAdvanced
            Dim ShowBalanceCSET As Boolean = ShowAdvanced
            Dim ShowRequireBalanceDone As Boolean = ShowAdvanced
            Dim ShowReduceFallback As Boolean = ShowAdvanced
            Dim ShowRequireChgVolts As Boolean = ShowAdvanced
            Dim ShowCVBadPack As Boolean = ShowDeveloper
            Dim ShowCVTimeout As Boolean = ShowAdvanced
            ' CV termination is common for every non-NiCd preset, including lead.
            Dim ShowCVTermination As Boolean = (Not ShowNiCd) And ShowCommon
            Dim ShowManualTerm As Boolean = ShowAdvanced
            ' Peak-detect skip and fallback volts are common rows limited to NiCd presets, the
            ' reverse of the CV termination rule above.
            Dim ShowPeakDetSkipMin As Boolean = ShowNiCd And ShowCommon
            Dim ShowFallbackVolts As Boolean = ShowNiCd And ShowCommon
            Dim ShowPowerMode As Boolean = ShowDeveloper
            Dim ShowTermMode As Boolean = ShowAdvanced
            Dim ShowChgTimeOut As Boolean = ShowAdvanced
            Dim ShowMaxAmps As Boolean = ShowDeveloper
            ' Visible pass: each field's label and list get the same value, so a caption never
            ' appears without its control or the reverse. The checksum, validation, VGain2P,
            ' created-on, version and required-nodes rows use ShowDeveloper directly rather than a
            ' variable of their own.
            ChecksumLabel.Visible = ShowDeveloper : ChecksumList.Visible = ShowDeveloper
            ShowValidatedLabel.Visible = ShowDeveloper : ShowValidatedList.Visible = ShowDeveloper
            FrequencyLabel.Visible = ShowFrequency : FrequencyList.Visible = ShowFrequency
            Inc5mALabel.Visible = ShowInc5mA : Inc5mAList.Visible = ShowInc5mA
            TrickleCurrentLabel.Visible = ShowTrickleCurrent : TrickleCurrentList.Visible = ShowTrickleCurrent
            VGain2PLabel.Visible = ShowDeveloper : VGain2PList.Visible = ShowDeveloper
            CreatedONLabel.Visible = ShowDeveloper : CreatedONList.Visible = ShowDeveloper
            VersionLabel.Visible = ShowDeveloper : VersionList.Visible = ShowDeveloper
            RequireNodesLabel.Visible = ShowDeveloper : RequireNodesList.Visible = ShowDeveloper
            StoreChgDschLabel.Visible = ShowStoreChgDsch : StoreChgDschList.Visible = ShowStoreChgDsch
            CCCVDschLabel.Visible = ShowCCCVDsch : CCCVDschList.Visible = ShowCCCVDsch
            EndDischargeLabel.Visible = ShowEndDischarge : EndDischargeList.Visible = ShowEndDischarge
            CoolDownLabel.Visible = ShowCoolDown : CoolDownList.Visible = ShowCoolDown
            DischargeModeLabel.Visible = ShowDischargeMode : DischargeModeList.Visible = ShowDischargeMode
            DischargeProfileLabel.Visible = ShowDischargeProfile : DischargeProfileList.Visible = ShowDischargeProfile


            ' Each screen has a hide list driven by ShowParameter and a screen list driven by its
            ' own ShowScreenN value.
            Screen0HideList.Visible = ShowParameter : Screen0List.Visible = ShowScreen0
            Screen1HideList.Visible = ShowParameter : Screen1List.Visible = ShowScreen1
            Screen2HideList.Visible = ShowParameter : Screen2List.Visible = ShowScreen2
            Screen3HideList.Visible = ShowParameter : Screen3List.Visible = ShowScreen3
            Screen4HideList.Visible = ShowParameter : Screen4List.Visible = ShowScreen4
            Screen5HideList.Visible = ShowParameter : Screen5List.Visible = ShowScreen5
            Screen6HideList.Visible = ShowParameter : Screen6List.Visible = ShowScreen6
            Screen7HideList.Visible = ShowParameter : Screen7List.Visible = ShowScreen7
            Screen8HideList.Visible = ShowParameter : Screen8List.Visible = ShowScreen8
            Screen9HideList.Visible = ShowParameter : Screen9List.Visible = ShowScreen9
            Screen10HideList.Visible = ShowParameter : Screen10List.Visible = ShowScreen10
            Screen11HideList.Visible = ShowParameter : Screen11List.Visible = ShowScreen11


            ' Example and number controls for all twelve screens have no rule of their own and
            ' follow ShowParameter.
            Screen0Example.Visible = ShowParameter : Screen0Number.Visible = ShowParameter
            Screen1Example.Visible = ShowParameter : Screen1Number.Visible = ShowParameter
            Screen2Example.Visible = ShowParameter : Screen2Number.Visible = ShowParameter
            Screen3Example.Visible = ShowParameter : Screen3Number.Visible = ShowParameter
            Screen4Example.Visible = ShowParameter : Screen4Number.Visible = ShowParameter
            Screen5Example.Visible = ShowParameter : Screen5Number.Visible = ShowParameter
            Screen6Example.Visible = ShowParameter : Screen6Number.Visible = ShowParameter
            Screen7Example.Visible = ShowParameter : Screen7Number.Visible = ShowParameter
            Screen8Example.Visible = ShowParameter : Screen8Number.Visible = ShowParameter
            Screen9Example.Visible = ShowParameter : Screen9Number.Visible = ShowParameter
            Screen10Example.Visible = ShowParameter : Screen10Number.Visible = ShowParameter
            Screen11Example.Visible = ShowParameter : Screen11Number.Visible = ShowParameter

            ' Fuel, cell and charge rows, each pair taking its matching Show variable computed
            ' above.
            PackCapacityLabel.Visible = ShowPackCapacity : PackCapacityList.Visible = ShowPackCapacity
            UseFuelLabel.Visible = ShowUseFuel : UseFuelList.Visible = ShowUseFuel
            CustomFuelLabel.Visible = ShowCustomFuel : CustomFuelList.Visible = ShowCustomFuel
            CellOverVoltageLabel.Visible = ShowCellOverVoltage : CellOverVoltageList.Visible = ShowCellOverVoltage
            ZeroChargeLabel.Visible = ShowZeroCharge : ZeroChargeList.Visible = ShowZeroCharge
            CellsLabel.Visible = ShowCells : CellsList.Visible = ShowCells
            StartPacksLabel.Visible = ShowStartPacks : StartPacksList.Visible = ShowStartPacks
            LockPresetLabel.Visible = ShowLockPreset : LockPresetList.Visible = ShowLockPreset
            ChemistryLabel.Visible = ShowChemistry : ChemistryList.Visible = ShowChemistry
            OptimizationLabel.Visible = ShowOptimization : OptimizationList.Visible = ShowOptimization
            MaxAutoChgRateLabel.Visible = ShowMaxAutoChgRate : MaxAutoChgRateList.Visible = ShowMaxAutoChgRate
            ChargeAmpsLabel.Visible = ShowChargeAmps : ChargeAmpsList.Visible = ShowChargeAmps
            ChargeVoltsLabel.Visible = ShowChargeVolts : ChargeVoltsList.Visible = ShowChargeVolts
            Add8mVLabel.Visible = ShowAdd8mV : Add8mVList.Visible = ShowAdd8mV
            ColdWeatherVoltsLabel.Visible = ShowColdWeatherVolts : ColdWeatherVoltsList.Visible = ShowColdWeatherVolts
            ColdWeatherTempLabel.Visible = ShowColdWeatherTemp : ColdWeatherTempList.Visible = ShowColdWeatherTemp
            LowVoltRestoreLabel.Visible = ShowLowVoltageRestore : LowVoltRestoreList.Visible = ShowLowVoltageRestore
            LowVoltTimeLabel.Visible = ShowLowVoltageTime : LowVoltTimeList.Visible = ShowLowVoltageTime
            LowVoltRestoreALabel.Visible = ShowLowVoltageRestoreA : LowVoltRestoreAList.Visible = ShowLowVoltageRestoreA
            TrickleOnlyLabel.Visible = ShowTrickleOnly : TrickleOnlyList.Visible = ShowTrickleOnly
            AutoTrickleLabel.Visible = ShowAutoTrickle : AutoTrickleList.Visible = ShowAutoTrickle
            FastAvgChgLabel.Visible = ShowFastAvgChg : FastAvgChgList.Visible = ShowFastAvgChg
            FastAvgDschLabel.Visible = ShowFastAvgDsch : FastAvgDschList.Visible = ShowFastAvgDsch
            TrickleTimeoutLabel.Visible = ShowTrickleTimeout : TrickleTimeoutList.Visible = ShowTrickleTimeout
            DischargeAmpsLabel.Visible = ShowDischargeAmps : DischargeAmpsList.Visible = ShowDischargeAmps
            DischargeVoltsLabel.Visible = ShowDischargeVolts : DischargeVoltsList.Visible = ShowDischargeVolts
            CyclesLabel.Visible = ShowCycles : CyclesList.Visible = ShowCycles
            DschTimeOutLabel.Visible = ShowDschTimeOut : DschTimeOutList.Visible = ShowDschTimeOut
            BeepAtLabel.Visible = ShowBeepAt : BeepAtList.Visible = ShowBeepAt


            ' Auto-amps, fuel-table, detection and safety-charge rows, applied in the same
            ' label-then-list pattern.
            AutoAmpsModeLabel.Visible = ShowAutoAmpsMode : AutoAmpsModeList.Visible = ShowAutoAmpsMode
            StartAutoAmpsLabel.Visible = ShowStartAutoAmps : StartAutoAmpsList.Visible = ShowStartAutoAmps
            MaxAutoAmpsLabel.Visible = ShowMaxAutoAmps : MaxAutoAmpsList.Visible = ShowMaxAutoAmps
            FuelTable0Label.Visible = ShowFuelTable0 : FuelTable0List.Visible = ShowFuelTable0
            FuelTable10Label.Visible = ShowFuelTable10 : FuelTable10List.Visible = ShowFuelTable10
            FuelTable20Label.Visible = ShowFuelTable20 : FuelTable20List.Visible = ShowFuelTable20
            FuelTable30Label.Visible = ShowFuelTable30 : FuelTable30List.Visible = ShowFuelTable30
            FuelTable40Label.Visible = ShowFuelTable40 : FuelTable40List.Visible = ShowFuelTable40
            FuelTable50Label.Visible = ShowFuelTable50 : FuelTable50List.Visible = ShowFuelTable50
            FuelTable60Label.Visible = ShowFuelTable60 : FuelTable60List.Visible = ShowFuelTable60
            FuelTable70Label.Visible = ShowFuelTable70 : FuelTable70List.Visible = ShowFuelTable70
            FuelTable80Label.Visible = ShowFuelTable80 : FuelTable80List.Visible = ShowFuelTable80
            FuelTable90Label.Visible = ShowFuelTable90 : FuelTable90List.Visible = ShowFuelTable90
            FuelTable100Label.Visible = ShowFuelTable100 : FuelTable100List.Visible = ShowFuelTable100
            NiCdDetectionLabel.Visible = ShowNiCdDetection : NiCdDetectionList.Visible = ShowNiCdDetection
            ErrorAmpsChangeLabel.Visible = ShowErrorAmpsChange : ErrorAmpsChangeList.Visible = ShowErrorAmpsChange
            ChgOffsetLabel.Visible = ShowChgOffset : ChgOffsetList.Visible = ShowChgOffset
            UnbalCellLimitLabel.Visible = ShowUnbalCellLimit : UnbalCellLimitList.Visible = ShowUnbalCellLimit
            UnbalAutoCellLimitLabel.Visible = ShowUnbalAutoCellLimit : UnbalAutoCellLimitList.Visible = ShowUnbalAutoCellLimit
            VerifyCellsMinutesLabel.Visible = ShowVerifyCellsMinutes : VerifyCellsMinutesList.Visible = ShowVerifyCellsMinutes
            StopCellsChangeLabel.Visible = ShowStopCellsChange : StopCellsChangeList.Visible = ShowStopCellsChange
            CellDetectMaxVLabel.Visible = ShowCellDetectMaxV : CellDetectMaxVList.Visible = ShowCellDetectMaxV
            AutoDetectMaxVLabel.Visible = ShowAutoDetectMaxV : AutoDetectMaxVList.Visible = ShowAutoDetectMaxV
            CellDetectMinVLabel.Visible = ShowCellDetectMinV : CellDetectMinVList.Visible = ShowCellDetectMinV
            BalanceModeLabel.Visible = ShowBalanceMode : BalanceModeList.Visible = ShowBalanceMode
            SafetyChgMaxLabel.Visible = ShowSafetyChgMax : SafetyChgMaxList.Visible = ShowSafetyChgMax
            SafetyChgDiffLabel.Visible = ShowSafetyChgDiff : SafetyChgDiffList.Visible = ShowSafetyChgDiff
            SafetyChgAmpsLabel.Visible = ShowSafetyChgAmps : SafetyChgAmpsList.Visible = ShowSafetyChgAmps
            SafetyChgStopLabel.Visible = ShowSafetyChgStop : SafetyChgStopList.Visible = ShowSafetyChgStop

            ' Balancing and termination rows, finishing the Visible pass with MaxAmps.
            BalanceSpeed16xLabel.Visible = ShowBalanceSpeed16X : BalanceSpeed16xList.Visible = ShowBalanceSpeed16X
            BalanceStartVoltsLabel.Visible = ShowBalanceStartVolts : BalanceStartVoltsList.Visible = ShowBalanceStartVolts
            BalSetPointLabel.Visible = ShowBalSetPoint : BalSetPointList.Visible = ShowBalSetPoint
            BalChargeLabel.Visible = ShowBalCharge : BalChargeList.Visible = ShowBalCharge
            BalDischargeLabel.Visible = ShowBalDischarge : BalDischargeList.Visible = ShowBalDischarge
            BalDeadBandLabel.Visible = ShowBalDeadBand : BalDeadBandList.Visible = ShowBalDeadBand
            BalAmpsLimitLabel.Visible = ShowBalAmpsLimit : BalAmpsLimitList.Visible = ShowBalAmpsLimit
            BalanceCSETLabel.Visible = ShowBalanceCSET : BalanceCSETList.Visible = ShowBalanceCSET
            RequireBalanceDoneLabel.Visible = ShowRequireBalanceDone : RequireBalanceDoneList.Visible = ShowRequireBalanceDone
            ReduceFallbackLabel.Visible = ShowReduceFallback : ReduceFallbackList.Visible = ShowReduceFallback
            RequireChgVoltsLabel.Visible = ShowRequireChgVolts : RequireChgVoltsList.Visible = ShowRequireChgVolts
            CVBadPackLabel.Visible = ShowCVBadPack : CVBadPackList.Visible = ShowCVBadPack
            CVTimeoutLabel.Visible = ShowCVTimeout : CVTimeoutList.Visible = ShowCVTimeout
            CVTerminationLabel.Visible = ShowCVTermination : CVTerminationList.Visible = ShowCVTermination
            ManualTermLabel.Visible = ShowManualTerm : ManualTermList.Visible = ShowManualTerm
            PeakDetSkipMinLabel.Visible = ShowPeakDetSkipMin : PeakDetSkipMinList.Visible = ShowPeakDetSkipMin
            FallbackVoltsLabel.Visible = ShowFallbackVolts : FallbackVoltsList.Visible = ShowFallbackVolts
            PowerModeLabel.Visible = ShowPowerMode : PowerModeList.Visible = ShowPowerMode
            TermModeLabel.Visible = ShowTermMode : TermModeList.Visible = ShowTermMode
            ChgTimeOutLabel.Visible = ShowChgTimeOut : ChgTimeOutList.Visible = ShowChgTimeOut
            MaxAmpsLabel.Visible = ShowMaxAmps : MaxAmpsList.Visible = ShowMaxAmps




            ' Tag pass: the same Booleans are written into Tag. In Windows Forms, reading Visible
            ' returns False while a parent container is hidden, so Tag keeps the value this method
            ' chose regardless of where the control sits. Any control added to the Visible pass
            ' needs a matching line here to keep the two properties in step.
            ChecksumLabel.Tag = ShowDeveloper : ChecksumList.Tag = ShowDeveloper

            ShowValidatedLabel.Tag = ShowDeveloper : ShowValidatedList.Tag = ShowDeveloper
            FrequencyLabel.Tag = ShowFrequency : FrequencyList.Tag = ShowFrequency
            Inc5mALabel.Tag = ShowInc5mA : Inc5mAList.Tag = ShowInc5mA
            TrickleCurrentLabel.Tag = ShowTrickleCurrent : TrickleCurrentList.Tag = ShowTrickleCurrent
            VGain2PLabel.Tag = ShowDeveloper : VGain2PList.Tag = ShowDeveloper
            CreatedONLabel.Tag = ShowDeveloper : CreatedONList.Tag = ShowDeveloper
            VersionLabel.Tag = ShowDeveloper : VersionList.Tag = ShowDeveloper
            RequireNodesLabel.Tag = ShowDeveloper : RequireNodesList.Tag = ShowDeveloper
            StoreChgDschLabel.Tag = ShowStoreChgDsch : StoreChgDschList.Tag = ShowStoreChgDsch
            CCCVDschLabel.Tag = ShowCCCVDsch : CCCVDschList.Tag = ShowCCCVDsch
            EndDischargeLabel.Tag = ShowEndDischarge : EndDischargeList.Tag = ShowEndDischarge
            CoolDownLabel.Tag = ShowCoolDown : CoolDownList.Tag = ShowCoolDown
            DischargeModeLabel.Tag = ShowDischargeMode : DischargeModeList.Tag = ShowDischargeMode
            DischargeProfileLabel.Tag = ShowDischargeProfile : DischargeProfileList.Tag = ShowDischargeProfile


            ' Screen hide lists and screen lists get the same Tag values as in the Visible pass.
            Screen0HideList.Tag = ShowParameter : Screen0List.Tag = ShowScreen0
            Screen1HideList.Tag = ShowParameter : Screen1List.Tag = ShowScreen1
            Screen2HideList.Tag = ShowParameter : Screen2List.Tag = ShowScreen2
            Screen3HideList.Tag = ShowParameter : Screen3List.Tag = ShowScreen3
            Screen4HideList.Tag = ShowParameter : Screen4List.Tag = ShowScreen4
            Screen5HideList.Tag = ShowParameter : Screen5List.Tag = ShowScreen5
            Screen6HideList.Tag = ShowParameter : Screen6List.Tag = ShowScreen6
            Screen7HideList.Tag = ShowParameter : Screen7List.Tag = ShowScreen7
            Screen8HideList.Tag = ShowParameter : Screen8List.Tag = ShowScreen8
            Screen9HideList.Tag = ShowParameter : Screen9List.Tag = ShowScreen9
            Screen10HideList.Tag = ShowParameter : Screen10List.Tag = ShowScreen10
            Screen11HideList.Tag = ShowParameter : Screen11List.Tag = ShowScreen11


            ' Example and number tags all take ShowParameter, matching their Visible lines.
            Screen0Example.Tag = ShowParameter : Screen0Number.Tag = ShowParameter
            Screen1Example.Tag = ShowParameter : Screen1Number.Tag = ShowParameter
            Screen2Example.Tag = ShowParameter : Screen2Number.Tag = ShowParameter
            Screen3Example.Tag = ShowParameter : Screen3Number.Tag = ShowParameter
            Screen4Example.Tag = ShowParameter : Screen4Number.Tag = ShowParameter
            Screen5Example.Tag = ShowParameter : Screen5Number.Tag = ShowParameter
            Screen6Example.Tag = ShowParameter : Screen6Number.Tag = ShowParameter
            Screen7Example.Tag = ShowParameter : Screen7Number.Tag = ShowParameter
            Screen8Example.Tag = ShowParameter : Screen8Number.Tag = ShowParameter
            Screen9Example.Tag = ShowParameter : Screen9Number.Tag = ShowParameter
            Screen10Example.Tag = ShowParameter : Screen10Number.Tag = ShowParameter
            Screen11Example.Tag = ShowParameter : Screen11Number.Tag = ShowParameter

            ' Fuel, cell and charge tags, in the same order as the Visible pass up to Add8mV.
            PackCapacityLabel.Tag = ShowPackCapacity : PackCapacityList.Tag = ShowPackCapacity
            UseFuelLabel.Tag = ShowUseFuel : UseFuelList.Tag = ShowUseFuel
            CustomFuelLabel.Tag = ShowCustomFuel : CustomFuelList.Tag = ShowCustomFuel
            CellOverVoltageLabel.Tag = ShowCellOverVoltage : CellOverVoltageList.Tag = ShowCellOverVoltage
            ZeroChargeLabel.Tag = ShowZeroCharge : ZeroChargeList.Tag = ShowZeroCharge
            CellsLabel.Tag = ShowCells : CellsList.Tag = ShowCells
            StartPacksLabel.Tag = ShowStartPacks : StartPacksList.Tag = ShowStartPacks
            LockPresetLabel.Tag = ShowLockPreset : LockPresetList.Tag = ShowLockPreset
            ChemistryLabel.Tag = ShowChemistry : ChemistryList.Tag = ShowChemistry
            OptimizationLabel.Tag = ShowOptimization : OptimizationList.Tag = ShowOptimization
            MaxAutoChgRateLabel.Tag = ShowMaxAutoChgRate : MaxAutoChgRateList.Tag = ShowMaxAutoChgRate
            ChargeAmpsLabel.Tag = ShowChargeAmps : ChargeAmpsList.Tag = ShowChargeAmps
            ChargeVoltsLabel.Tag = ShowChargeVolts : ChargeVoltsList.Tag = ShowChargeVolts
            Add8mVLabel.Tag = ShowAdd8mV : Add8mVList.Tag = ShowAdd8mV


            ' The safety-charge amps and stop tags sit here rather than beside the other safety
            ' rows. Order within the pass has no effect, because each line writes a separate
            ' control.
            SafetyChgAmpsLabel.Tag = ShowSafetyChgAmps : SafetyChgAmpsList.Tag = ShowSafetyChgAmps
            SafetyChgStopLabel.Tag = ShowSafetyChgStop : SafetyChgStopList.Tag = ShowSafetyChgStop
            ColdWeatherVoltsLabel.Tag = ShowColdWeatherVolts : ColdWeatherVoltsList.Tag = ShowColdWeatherVolts
            ColdWeatherTempLabel.Tag = ShowColdWeatherTemp : ColdWeatherTempList.Tag = ShowColdWeatherTemp
            LowVoltRestoreLabel.Tag = ShowLowVoltageRestore : LowVoltRestoreList.Tag = ShowLowVoltageRestore
            LowVoltTimeLabel.Tag = ShowLowVoltageTime : LowVoltTimeList.Tag = ShowLowVoltageTime
            LowVoltRestoreALabel.Tag = ShowLowVoltageRestoreA : LowVoltRestoreAList.Tag = ShowLowVoltageRestoreA
            TrickleOnlyLabel.Tag = ShowTrickleOnly : TrickleOnlyList.Tag = ShowTrickleOnly
            AutoTrickleLabel.Tag = ShowAutoTrickle : AutoTrickleList.Tag = ShowAutoTrickle
            FastAvgChgLabel.Tag = ShowFastAvgChg : FastAvgChgList.Tag = ShowFastAvgChg
            FastAvgDschLabel.Tag = ShowFastAvgDsch : FastAvgDschList.Tag = ShowFastAvgDsch
            TrickleTimeoutLabel.Tag = ShowTrickleTimeout : TrickleTimeoutList.Tag = ShowTrickleTimeout
            DischargeAmpsLabel.Tag = ShowDischargeAmps : DischargeAmpsList.Tag = ShowDischargeAmps
            DischargeVoltsLabel.Tag = ShowDischargeVolts : DischargeVoltsList.Tag = ShowDischargeVolts
            CyclesLabel.Tag = ShowCycles : CyclesList.Tag = ShowCycles
            DschTimeOutLabel.Tag = ShowDschTimeOut : DschTimeOutList.Tag = ShowDschTimeOut
            BeepAtLabel.Tag = ShowBeepAt : BeepAtList.Tag = ShowBeepAt




            ' Auto-amps, fuel-table, detection and balance-limit tags mirror the Visible lines
            ' above.
            AutoAmpsModeLabel.Tag = ShowAutoAmpsMode : AutoAmpsModeList.Tag = ShowAutoAmpsMode
            StartAutoAmpsLabel.Tag = ShowStartAutoAmps : StartAutoAmpsList.Tag = ShowStartAutoAmps
            MaxAutoAmpsLabel.Tag = ShowMaxAutoAmps : MaxAutoAmpsList.Tag = ShowMaxAutoAmps
            FuelTable0Label.Tag = ShowFuelTable0 : FuelTable0List.Tag = ShowFuelTable0
            FuelTable10Label.Tag = ShowFuelTable10 : FuelTable10List.Tag = ShowFuelTable10
            FuelTable20Label.Tag = ShowFuelTable20 : FuelTable20List.Tag = ShowFuelTable20
            FuelTable30Label.Tag = ShowFuelTable30 : FuelTable30List.Tag = ShowFuelTable30
            FuelTable40Label.Tag = ShowFuelTable40 : FuelTable40List.Tag = ShowFuelTable40
            FuelTable50Label.Tag = ShowFuelTable50 : FuelTable50List.Tag = ShowFuelTable50
            FuelTable60Label.Tag = ShowFuelTable60 : FuelTable60List.Tag = ShowFuelTable60
            FuelTable70Label.Tag = ShowFuelTable70 : FuelTable70List.Tag = ShowFuelTable70
            FuelTable80Label.Tag = ShowFuelTable80 : FuelTable80List.Tag = ShowFuelTable80
            FuelTable90Label.Tag = ShowFuelTable90 : FuelTable90List.Tag = ShowFuelTable90
            FuelTable100Label.Tag = ShowFuelTable100 : FuelTable100List.Tag = ShowFuelTable100
            NiCdDetectionLabel.Tag = ShowNiCdDetection : NiCdDetectionList.Tag = ShowNiCdDetection
            ErrorAmpsChangeLabel.Tag = ShowErrorAmpsChange : ErrorAmpsChangeList.Tag = ShowErrorAmpsChange
            ChgOffsetLabel.Tag = ShowChgOffset : ChgOffsetList.Tag = ShowChgOffset
            UnbalCellLimitLabel.Tag = ShowUnbalCellLimit : UnbalCellLimitList.Tag = ShowUnbalCellLimit
            UnbalAutoCellLimitLabel.Tag = ShowUnbalAutoCellLimit : UnbalAutoCellLimitList.Tag = ShowUnbalAutoCellLimit
            VerifyCellsMinutesLabel.Tag = ShowVerifyCellsMinutes : VerifyCellsMinutesList.Tag = ShowVerifyCellsMinutes
            StopCellsChangeLabel.Tag = ShowStopCellsChange : StopCellsChangeList.Tag = ShowStopCellsChange
            CellDetectMaxVLabel.Tag = ShowCellDetectMaxV : CellDetectMaxVList.Tag = ShowCellDetectMaxV
            AutoDetectMaxVLabel.Tag = ShowAutoDetectMaxV : AutoDetectMaxVList.Tag = ShowAutoDetectMaxV
            CellDetectMinVLabel.Tag = ShowCellDetectMinV : CellDetectMinVList.Tag = ShowCellDetectMinV
            BalanceModeLabel.Tag = ShowBalanceMode : BalanceModeList.Tag = ShowBalanceMode
            SafetyChgMaxLabel.Tag = ShowSafetyChgMax : SafetyChgMaxList.Tag = ShowSafetyChgMax
            SafetyChgDiffLabel.Tag = ShowSafetyChgDiff : SafetyChgDiffList.Tag = ShowSafetyChgDiff

            ' Balancing and termination tags close the pass, ending with MaxAmps as the Visible
            ' pass does.
            BalanceSpeed16xLabel.Tag = ShowBalanceSpeed16X : BalanceSpeed16xList.Tag = ShowBalanceSpeed16X
            BalanceStartVoltsLabel.Tag = ShowBalanceStartVolts : BalanceStartVoltsList.Tag = ShowBalanceStartVolts
            BalSetPointLabel.Tag = ShowBalSetPoint : BalSetPointList.Tag = ShowBalSetPoint
            BalChargeLabel.Tag = ShowBalCharge : BalChargeList.Tag = ShowBalCharge
            BalDischargeLabel.Tag = ShowBalDischarge : BalDischargeList.Tag = ShowBalDischarge
            BalDeadBandLabel.Tag = ShowBalDeadBand : BalDeadBandList.Tag = ShowBalDeadBand
            BalAmpsLimitLabel.Tag = ShowBalAmpsLimit : BalAmpsLimitList.Tag = ShowBalAmpsLimit
            BalanceCSETLabel.Tag = ShowBalanceCSET : BalanceCSETList.Tag = ShowBalanceCSET
            RequireBalanceDoneLabel.Tag = ShowRequireBalanceDone : RequireBalanceDoneList.Tag = ShowRequireBalanceDone
            ReduceFallbackLabel.Tag = ShowReduceFallback : ReduceFallbackList.Tag = ShowReduceFallback
            RequireChgVoltsLabel.Tag = ShowRequireChgVolts : RequireChgVoltsList.Tag = ShowRequireChgVolts
            CVBadPackLabel.Tag = ShowCVBadPack : CVBadPackList.Tag = ShowCVBadPack
            CVTimeoutLabel.Tag = ShowCVTimeout : CVTimeoutList.Tag = ShowCVTimeout
            CVTerminationLabel.Tag = ShowCVTermination : CVTerminationList.Tag = ShowCVTermination
            ManualTermLabel.Tag = ShowManualTerm : ManualTermList.Tag = ShowManualTerm
            PeakDetSkipMinLabel.Tag = ShowPeakDetSkipMin : PeakDetSkipMinList.Tag = ShowPeakDetSkipMin
            FallbackVoltsLabel.Tag = ShowFallbackVolts : FallbackVoltsList.Tag = ShowFallbackVolts
            PowerModeLabel.Tag = ShowPowerMode : PowerModeList.Tag = ShowPowerMode
            TermModeLabel.Tag = ShowTermMode : TermModeList.Tag = ShowTermMode
            ChgTimeOutLabel.Tag = ShowChgTimeOut : ChgTimeOutList.Tag = ShowChgTimeOut
            MaxAmpsLabel.Tag = ShowMaxAmps : MaxAmpsList.Tag = ShowMaxAmps

        End If
        ' Stopped after the If, so the logged time covers either a full refresh or just the flag
        ' comparison.
        t.Stop()
        ' Logs on every call. For example, preset 3 taking 12 ms produces "FilterPresetDetails 3
        ' 12mS", with two spaces before the time.
        WriteLogBox("FilterPresetDetails " & PresetSelected.ToString & "  " & t.ElapsedMilliseconds.ToString & "mS")



    End Sub

#End Region


End Class
