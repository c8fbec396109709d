' Decides, for the preset in PresetSelected, which preset-setting controls on the main form are
' enabled, and writes a short reason into the list of each setting that a rule turns off.
' EnablePresetDetails works in three phases: it seeds one Boolean flag per setting from whether
' the preset is shown and unlocked, runs a fixed series of rules that read the preset's stored
' values through the Load... functions and clear flags, then copies each flag to the Enabled
' property of the matching label and list. Rules only ever set flags to False, so a control ends
' up enabled only when no rule applies to it. The order of the rules still matters, because a
' later rule overwrites the Text written by an earlier one. The method's run time is measured and
' written to the log box.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Deployment.Application

Partial Public Class MainForm
    Inherits Form

#Region "Hide/ Show Pane Visibility based on Active Preset"
    ''' <summary>
    ''' Reads PresetSelected and the preset's stored values, so it has to run again whenever the
    ''' selected preset or one of the values these rules test changes. Otherwise the panel keeps the
    ''' enabled state and reason texts of the last call. It never writes a reason back out: a list
    ''' keeps the text it was given here until other code rewrites it.
    ''' </summary>
    Public Sub EnablePresetDetails()

        ' True when the stored chemistry value is 6 or 7. VB's Or does not short-circuit, so both
        ' LoadChemistryVal calls always run. The flag is folded into startPacksOn below and is
        ' also tested again in the start-packs rule.
        Dim startPacksBlocked As Boolean = LoadChemistryVal(PresetSelected) = 6 Or LoadChemistryVal(PresetSelected) = 7
        ' Used only for the optimization flag. Both the checkbox and the ShowDeveloper switch must
        ' be on.
        Dim developerOn As Boolean = AdvancedProperties.Checked And ShowDeveloper

        ' And binds tighter than Or in VB, so this reads as: shown flag = 1 AND (preset number <=
        ' 25 OR (advanced box checked AND developer on)). Example: preset 30 with show value 1
        ' stays hidden unless both developer conditions hold. Preset 10 with show value 1 is shown
        ' whatever the developer state. A show value other than 1 hides every setting, whatever
        ' the preset number.
        Dim showHidden As Boolean = PresetShowVal(PresetSelected) = 1 And (PresetSelected <= 25 Or AdvancedProperties.Checked And ShowDeveloper)
        ' A locked preset (stored lock value 1) makes almost every flag below start as False. The
        ' lock setting itself is the one exception.
        Dim presetLocked As Boolean = LoadLockPresetVal(PresetSelected) = 1

        'Timer code to time subroutine
        Dim stpw As New Stopwatch  'Create new timer Instance
        ' The stopwatch starts after the four lookups above, so their cost is not included in the
        ' time written to the log at the end.
        stpw.Start()

        ' The optimization setting is the only one that also needs developer mode. For every other
        ' setting a shown, unlocked preset is enough to start out enabled.
        Dim optimizationOn As Boolean = developerOn And showHidden And Not presetLocked
        ' Every flag from here down starts from the same base condition, shown and unlocked. The
        ' rule blocks further down can only lower a flag to False. A setting is therefore enabled
        ' exactly when the base holds and no rule below matches. Adding a new setting means adding
        ' a flag here, any rules for it, and a pair of Enabled assignments at the end.
        Dim chargeAmpsOn As Boolean = showHidden And Not presetLocked
        Dim chargeVoltsOn As Boolean = showHidden And Not presetLocked
        Dim add8mVOn As Boolean = showHidden And Not presetLocked
        Dim safetyChgAmpsOn As Boolean = showHidden And Not presetLocked
        Dim safetyChgStopOn As Boolean = showHidden And Not presetLocked
        Dim coldWeatherVoltsOn As Boolean = showHidden And Not presetLocked
        Dim coldWeatherTempOn As Boolean = showHidden And Not presetLocked
        Dim lowVoltRestoreOn As Boolean = showHidden And Not presetLocked
        Dim lowVoltTimeOn As Boolean = showHidden And Not presetLocked
        Dim lowVoltRestoreAOn As Boolean = showHidden And Not presetLocked
        Dim trickleOnlyOn As Boolean = showHidden And Not presetLocked
        Dim fastAvgChgOn As Boolean = showHidden And Not presetLocked
        Dim fastAvgDschOn As Boolean = showHidden And Not presetLocked
        Dim trickleTimeoutOn As Boolean = showHidden And Not presetLocked
        Dim dischargeAmpsOn As Boolean = showHidden And Not presetLocked
        Dim dischargeVoltsOn As Boolean = showHidden And Not presetLocked
        Dim cyclesOn As Boolean = showHidden And Not presetLocked
        Dim dschTimeOutOn As Boolean = showHidden And Not presetLocked
        Dim beepAtOn As Boolean = showHidden And Not presetLocked
        Dim autoAmpsModeOn As Boolean = showHidden And Not presetLocked
        Dim startAutoAmpsOn As Boolean = showHidden And Not presetLocked
        Dim maxAutoAmpsOn As Boolean = showHidden And Not presetLocked
        Dim fuelTable0On As Boolean = showHidden And Not presetLocked
        Dim fuelTable10On As Boolean = showHidden And Not presetLocked
        Dim fuelTable20On As Boolean = showHidden And Not presetLocked
        Dim fuelTable30On As Boolean = showHidden And Not presetLocked
        Dim fuelTable40On As Boolean = showHidden And Not presetLocked
        Dim fuelTable50On As Boolean = showHidden And Not presetLocked
        Dim fuelTable60On As Boolean = showHidden And Not presetLocked
        Dim fuelTable70On As Boolean = showHidden And Not presetLocked
        Dim fuelTable80On As Boolean = showHidden And Not presetLocked
        Dim fuelTable90On As Boolean = showHidden And Not presetLocked
        Dim fuelTable100On As Boolean = showHidden And Not presetLocked
        Dim niCdDetectionOn As Boolean = showHidden And Not presetLocked
        Dim errorAmpsChangeOn As Boolean = showHidden And Not presetLocked
        Dim chgOffsetOn As Boolean = showHidden And Not presetLocked
        Dim unbalCellLimitOn As Boolean = showHidden And Not presetLocked
        Dim unbalAutoCellLimitOn As Boolean = showHidden And Not presetLocked
        Dim verifyCellsMinutesOn As Boolean = showHidden And Not presetLocked
        Dim stopCellsChangeOn As Boolean = showHidden And Not presetLocked
        Dim cellDetectMaxVOn As Boolean = showHidden And Not presetLocked
        Dim autoDetectMaxVOn As Boolean = showHidden And Not presetLocked
        Dim cellDetectMinVOn As Boolean = showHidden And Not presetLocked
        Dim balanceModeOn As Boolean = showHidden And Not presetLocked
        Dim safetyChgMaxOn As Boolean = showHidden And Not presetLocked
        Dim safetyChgDiffOn As Boolean = showHidden And Not presetLocked
        Dim balanceSpeed16xOn As Boolean = showHidden And Not presetLocked
        Dim balanceStartVoltsOn As Boolean = showHidden And Not presetLocked
        Dim balSetPointOn As Boolean = showHidden And Not presetLocked
        Dim balChargeOn As Boolean = showHidden And Not presetLocked
        Dim balDischargeOn As Boolean = showHidden And Not presetLocked
        Dim balDeadBandOn As Boolean = showHidden And Not presetLocked
        Dim balAmpsLimitOn As Boolean = showHidden And Not presetLocked
        Dim balanceCSETOn As Boolean = showHidden And Not presetLocked
        Dim requireBalanceDoneOn As Boolean = showHidden And Not presetLocked
        Dim reduceFallbackOn As Boolean = showHidden And Not presetLocked
        Dim requireChgVoltsOn As Boolean = showHidden And Not presetLocked
        Dim cvBadPackOn As Boolean = showHidden And Not presetLocked
        Dim cvTimeoutOn As Boolean = showHidden And Not presetLocked
        Dim cvTerminationOn As Boolean = showHidden And Not presetLocked
        Dim manualTermOn As Boolean = showHidden And Not presetLocked
        Dim peakDetSkipMinOn As Boolean = showHidden And Not presetLocked
        Dim fallbackVoltsOn As Boolean = showHidden And Not presetLocked
        Dim powerModeOn As Boolean = showHidden And Not presetLocked
        Dim termModeOn As Boolean = showHidden And Not presetLocked
        Dim chgTimeOutOn As Boolean = showHidden And Not presetLocked
        Dim maxAmpsOn As Boolean = showHidden And Not presetLocked
        Dim maxAutoChgRateOn As Boolean = showHidden And Not presetLocked
        ' Unlike every other flag, this one ignores presetLocked. When a preset is locked, the
        ' lock list is therefore the one control left enabled, and the user can still change it to
        ' unlock the preset.
        Dim lockPresetOn As Boolean = showHidden  'ALWAYS ON TO LET ENABLE
        Dim chemistryOn As Boolean = showHidden And Not presetLocked
        Dim zeroChargeOn As Boolean = showHidden And Not presetLocked
        Dim cellsOn As Boolean = showHidden And Not presetLocked
        ' Folds the chemistry block in at seeding time. The start-packs rule further down repeats
        ' this test so that it can also write the reason text and add chemistry value 11.
        Dim startPacksOn As Boolean = showHidden And Not presetLocked And Not startPacksBlocked
        Dim frequencyOn As Boolean = showHidden And Not presetLocked
        Dim inc5mAOn As Boolean = showHidden And Not presetLocked
        Dim trickleCurrentOn As Boolean = showHidden And Not presetLocked
        ' These three flags, and the checksum and validated flags further down, are fixed at
        ' False. Their controls are always shown disabled, whatever the preset or its lock state.
        Dim vGain2POn As Boolean = False
        Dim createdONOn As Boolean = False
        Dim versionOn As Boolean = False
        Dim requireNodesOn As Boolean = showHidden And Not presetLocked
        Dim storeChgDschOn As Boolean = showHidden And Not presetLocked
        Dim cccvDschOn As Boolean = showHidden And Not presetLocked
        Dim endDischargeOn As Boolean = showHidden And Not presetLocked
        Dim coolDownOn As Boolean = showHidden And Not presetLocked
        Dim dischargeModeOn As Boolean = showHidden And Not presetLocked
        Dim dischargeProfileOn As Boolean = showHidden And Not presetLocked
        Dim screen0HideOn As Boolean = showHidden And Not presetLocked
        Dim screen1HideOn As Boolean = showHidden And Not presetLocked
        Dim screen2HideOn As Boolean = showHidden And Not presetLocked
        Dim screen3HideOn As Boolean = showHidden And Not presetLocked
        Dim screen4HideOn As Boolean = showHidden And Not presetLocked
        Dim screen5HideOn As Boolean = showHidden And Not presetLocked
        Dim screen6HideOn As Boolean = showHidden And Not presetLocked
        Dim screen7HideOn As Boolean = showHidden And Not presetLocked
        Dim screen8HideOn As Boolean = showHidden And Not presetLocked
        Dim screen9HideOn As Boolean = showHidden And Not presetLocked
        Dim screen10HideOn As Boolean = showHidden And Not presetLocked
        Dim screen11HideOn As Boolean = showHidden And Not presetLocked
        ' The screen Example flags drive both the Example and the Number controls of each screen.
        ' Only the safety rule further down clears them.
        Dim screen0ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen1ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen2ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen3ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen4ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen5ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen6ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen7ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen8ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen9ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen10ExampleOn As Boolean = showHidden And Not presetLocked
        Dim screen11ExampleOn As Boolean = showHidden And Not presetLocked
        ' The screen list flags are never changed by any rule. Each screen list is enabled exactly
        ' when the preset is shown and unlocked.
        Dim screen0On As Boolean = showHidden And Not presetLocked
        Dim screen1On As Boolean = showHidden And Not presetLocked
        Dim screen2On As Boolean = showHidden And Not presetLocked
        Dim screen3On As Boolean = showHidden And Not presetLocked
        Dim screen4On As Boolean = showHidden And Not presetLocked
        Dim screen5On As Boolean = showHidden And Not presetLocked
        Dim screen6On As Boolean = showHidden And Not presetLocked
        Dim screen7On As Boolean = showHidden And Not presetLocked
        Dim screen8On As Boolean = showHidden And Not presetLocked
        Dim screen9On As Boolean = showHidden And Not presetLocked
        Dim screen10On As Boolean = showHidden And Not presetLocked
        Dim screen11On As Boolean = showHidden And Not presetLocked
        Dim packCapacityOn As Boolean = showHidden And Not presetLocked
        Dim useFuelOn As Boolean = showHidden And Not presetLocked
        Dim customFuelOn As Boolean = showHidden And Not presetLocked
        Dim cellOverVoltageOn As Boolean = showHidden And Not presetLocked
        ' Always disabled, like the three flags above.
        Dim checksumOn As Boolean = False
        Dim showValidatedOn As Boolean = False
        Dim autoTrickleOn As Boolean = showHidden And Not presetLocked

        ' A stored safety-charge max of 0 turns off the three dependent safety-charge settings.
        ' The max setting itself stays enabled so it can be raised again. Later rules (power mode
        ' 0, no balance nodes, trickle only) may overwrite these texts with their own reason.
        If LoadSafetyChgMaxVal(PresetSelected) = 0 Then
            safetyChgDiffOn = False
            SafetyChgDiffList.Text = "No Safety Charge"
            safetyChgAmpsOn = False
            SafetyChgAmpsList.Text = "No Safety Charge"
            safetyChgStopOn = False
            SafetyChgStopList.Text = "No Safety Charge"
        End If

        ' A cold-weather temperature of 0 disables only the cold-weather volts, not the
        ' temperature setting that controls it. If power mode is not 1, the CCCV rule below then
        ' replaces this text with "No CCCV Mode".
        If LoadColdWeatherTempVal(PresetSelected) = 0 Then
            coldWeatherVoltsOn = False
            ColdWeatherVoltsList.Text = "No Cold Weather Mode"
        End If

        ' Chemistry values 6 and 7 are already in startPacksBlocked. Value 11 is added only here,
        ' so for 11 the flag is cleared at this point rather than at seeding. All three values get
        ' the same "Not Allowed" text.
        If startPacksBlocked Or LoadChemistryVal(PresetSelected) = 11 Then
            startPacksOn = False
            StartPacksList.Text = "Not Allowed"
        End If

        ' A zero-charge value of 1 disables all three low-volt restore settings. The next rule can
        ' overwrite two of these texts when the restore value is also 0, and the power mode 0 rule
        ' overwrites all three.
        If LoadZeroChargeVal(PresetSelected) = 1 Then
            lowVoltRestoreOn = False
            LowVoltRestoreList.Text = "0V Allowed"
            lowVoltRestoreAOn = False
            LowVoltRestoreAList.Text = "0V Allowed"
            lowVoltTimeOn = False
            LowVoltTimeList.Text = "0V Allowed"
        End If

        ' A restore value of 0 disables the amps and time settings but leaves the restore setting
        ' itself enabled. Example: zero-charge 1 and restore 0 show "0V Allowed" on the restore
        ' list and "No LV Restore" on the other two, because this rule runs second.
        If LoadLowVoltRestoreVal(PresetSelected) = 0 Then
            lowVoltRestoreAOn = False
            LowVoltRestoreAList.Text = "No LV Restore"
            lowVoltTimeOn = False
            LowVoltTimeList.Text = "No LV Restore"
        End If

        ' Both trickle sources must be off (fixed current 0 and auto trickle 0) before the
        ' trickle-only and timeout settings are disabled. Either one being set keeps them
        ' available.
        If LoadTrickleCurrentVal(PresetSelected) = 0 And LoadAutoTrickleVal(PresetSelected) = 0 Then
            trickleOnlyOn = False
            TrickleOnlyList.Text = "No Trickle Current"
            trickleTimeoutOn = False
            TrickleTimeoutList.Text = "No Trickle Current"
        End If

        ' Auto trickle on, without trickle-only mode, takes over the fixed trickle current and the
        ' trickle-only choice. If trickle-only is 1, this rule is skipped and the trickle-only
        ' rule further down applies instead.
        If LoadAutoTrickleVal(PresetSelected) = 1 And LoadTrickleOnlyVal(PresetSelected) <> 1 Then
            trickleCurrentOn = False
            TrickleCurrentList.Text = "Trickle 1/20C"
            trickleOnlyOn = False
            TrickleOnlyList.Text = "Trickle 1/20C"
        End If

        ' Any power mode other than 1 disables the voltage settings. Power mode 0 also matches the
        ' next rule, which does not touch these four, so for mode 0 they keep the "No CCCV Mode"
        ' text. The cold-weather volts text written by the cold-weather rule above is overwritten
        ' here.
        If Not LoadPowerModeVal(PresetSelected) = 1 Then
            chargeVoltsOn = False
            ChargeVoltsList.Text = "No CCCV Mode"
            add8mVOn = False
            Add8mVList.Text = "No CCCV Mode"
            coldWeatherVoltsOn = False
            ColdWeatherVoltsList.Text = "No CCCV Mode"
            coldWeatherTempOn = False
            ColdWeatherTempList.Text = "No CCCV Mode"
        End If

        ' Power mode 0 disables every setting tied to charging, including the balance,
        ' termination, fuel and safety-charge groups. Later rules that clear the same flags
        ' (discharge, fuel, balance nodes, termination, trickle only) overwrite the reason text.
        ' Example: power mode 0 with use-fuel 0 leaves FuelTable0List reading "No Fuel", not "No
        ' Chg Power Mode".
        If LoadPowerModeVal(PresetSelected) = 0 Then
            lowVoltRestoreOn = False
            LowVoltRestoreList.Text = "No Chg Power Mode"
            lowVoltTimeOn = False
            LowVoltTimeList.Text = "No Chg Power Mode"
            lowVoltRestoreAOn = False
            LowVoltRestoreAList.Text = "No Chg Power Mode"
            inc5mAOn = False
            Inc5mAList.Text = "No Chg Power Mode"
            frequencyOn = False
            FrequencyList.Text = "No Chg Power Mode"
            fastAvgChgOn = False
            FastAvgChgList.Text = "No Chg Power Mode"
            cyclesOn = False
            CyclesList.Text = "No Chg Power Mode"
            endDischargeOn = False
            EndDischargeList.Text = "No Chg Power Mode"
            coolDownOn = False
            CoolDownList.Text = "No Chg Power Mode"
            storeChgDschOn = False
            StoreChgDschList.Text = "No Chg Power Mode"
            balanceModeOn = False
            BalanceModeList.Text = "No Chg Power Mode"
            balanceSpeed16xOn = False
            BalanceSpeed16xList.Text = "No Chg Power Mode"
            balanceStartVoltsOn = False
            BalanceStartVoltsList.Text = "No Chg Power Mode"
            balSetPointOn = False
            BalSetPointList.Text = "No Chg Power Mode"
            balChargeOn = False
            BalChargeList.Text = "No Chg Power Mode"
            balDischargeOn = False
            BalDischargeList.Text = "No Chg Power Mode"
            balDeadBandOn = False
            BalDeadBandList.Text = "No Chg Power Mode"
            balanceCSETOn = False
            BalanceCSETList.Text = "No Chg Power Mode"
            balAmpsLimitOn = False
            BalAmpsLimitList.Text = "No Chg Power Mode"
            termModeOn = False
            TermModeList.Text = "No Chg Power Mode"
            peakDetSkipMinOn = False
            PeakDetSkipMinList.Text = "No Chg Power Mode"
            reduceFallbackOn = False
            ReduceFallbackList.Text = "No Chg Power Mode"
            cvTerminationOn = False
            CVTerminationList.Text = "No Chg Power Mode"
            manualTermOn = False
            ManualTermList.Text = "No Chg Power Mode"
            requireBalanceDoneOn = False
            RequireBalanceDoneList.Text = "No Chg Power Mode"
            requireChgVoltsOn = False
            RequireChgVoltsList.Text = "No Chg Power Mode"
            cvBadPackOn = False
            CVBadPackList.Text = "No Chg Power Mode"
            cvTimeoutOn = False
            CVTimeoutList.Text = "No Chg Power Mode"
            useFuelOn = False
            UseFuelList.Text = "No Chg Power Mode"
            customFuelOn = False
            CustomFuelList.Text = "No chg Power Mode"
            beepAtOn = False
            BeepAtList.Text = "No Chg Power Mode"
            autoAmpsModeOn = False
            AutoAmpsModeList.Text = "No Chg Power Mode"
            startAutoAmpsOn = False
            StartAutoAmpsList.Text = "No Chg Power Mode"
            maxAutoAmpsOn = False
            MaxAutoAmpsList.Text = "No Chg Power Mode"
            fuelTable0On = False
            FuelTable0List.Text = "No Chg Power Mode"
            fuelTable10On = False
            FuelTable10List.Text = "No Chg Power Mode"
            fuelTable20On = False
            FuelTable20List.Text = "No Chg Power Mode"
            fuelTable30On = False
            FuelTable30List.Text = "No Chg Power Mode"
            fuelTable40On = False
            FuelTable40List.Text = "No Chg Power Mode"
            fuelTable50On = False
            FuelTable50List.Text = "No Chg Power Mode"
            fuelTable60On = False
            FuelTable60List.Text = "No Chg Power Mode"
            fuelTable70On = False
            FuelTable70List.Text = "No Chg Power Mode"
            fuelTable80On = False
            FuelTable80List.Text = "No Chg Power Mode"
            fuelTable90On = False
            FuelTable90List.Text = "No Chg Power Mode"
            fuelTable100On = False
            FuelTable100List.Text = "No Chg Power Mode"
            chgOffsetOn = False
            ChgOffsetList.Text = "No Chg Power Mode"
            safetyChgMaxOn = False
            SafetyChgMaxList.Text = "No Chg Power Mode"
            safetyChgDiffOn = False
            SafetyChgDiffList.Text = "No Chg Power Mode"
            safetyChgAmpsOn = False
            SafetyChgAmpsList.Text = "No Chg Power Mode"
            safetyChgStopOn = False
            SafetyChgStopList.Text = "No Chg Power Mode"
            cellOverVoltageOn = False
            CellOverVoltageList.Text = "No Chg Power Mode"
            chgTimeOutOn = False
            ChgTimeOutList.Text = "No Chg Power Mode"
            niCdDetectionOn = False
            NiCdDetectionList.Text = "No Chg Power Mode"
            maxAmpsOn = False
            MaxAmpsList.Text = "No Chg Power Mode"
            errorAmpsChangeOn = False
            ErrorAmpsChangeList.Text = "No Chg Power Mode"
            maxAutoChgRateOn = False
            MaxAutoChgRateList.Text = "No Chg Power Mode"
            chargeAmpsOn = False
            ChargeAmpsList.Text = "No Chg Power Mode"
        End If

        ' The discharge rules form an If/ElseIf, so the store-only check is made only when the
        ' discharge mode is not 0. DischargeMode0Str and MaxAutoChgRate0Str are reason strings
        ' held outside this method.
        If LoadDischargeModeVal(PresetSelected) = 0 Then
            dischargeProfileOn = False
            DischargeProfileList.Text = DischargeMode0Str
            dischargeAmpsOn = False
            DischargeAmpsList.Text = DischargeMode0Str
            dischargeVoltsOn = False
            DischargeVoltsList.Text = DischargeMode0Str
            dschTimeOutOn = False
            DschTimeOutList.Text = DischargeMode0Str
            storeChgDschOn = False
            StoreChgDschList.Text = DischargeMode0Str
            cccvDschOn = False
            CCCVDschList.Text = DischargeMode0Str
            endDischargeOn = False
            EndDischargeList.Text = DischargeMode0Str
            coolDownOn = False
            CoolDownList.Text = DischargeMode0Str
            cyclesOn = False
            CyclesList.Text = DischargeMode0Str
            fastAvgDschOn = False
            FastAvgDschList.Text = DischargeMode0Str
        ElseIf LoadStoreChgDschVal(PresetSelected) = 1 Then
            endDischargeOn = False
            EndDischargeList.Text = "Store Only"
            coolDownOn = False
            CoolDownList.Text = "Store Only"
            cyclesOn = False
            CyclesList.Text = "Store Only"
        End If

        ' With fuel use off, every fuel-table point, the custom fuel, the auto-amps settings, the
        ' charge offset and the max auto charge rate are disabled. This runs after the power-mode
        ' rule, so these lists read "No Fuel" even when power mode is 0.
        If LoadUseFuelVal(PresetSelected) = 0 Then
            beepAtOn = False
            BeepAtList.Text = "No Fuel"
            autoAmpsModeOn = False
            AutoAmpsModeList.Text = "No Fuel"
            startAutoAmpsOn = False
            StartAutoAmpsList.Text = "No Fuel"
            maxAutoAmpsOn = False
            MaxAutoAmpsList.Text = "No Fuel"
            customFuelOn = False
            CustomFuelList.Text = "No Fuel"
            fuelTable0On = False
            FuelTable0List.Text = "No Fuel"
            fuelTable10On = False
            FuelTable10List.Text = "No Fuel"
            fuelTable20On = False
            FuelTable20List.Text = "No Fuel"
            fuelTable30On = False
            FuelTable30List.Text = "No Fuel"
            fuelTable40On = False
            FuelTable40List.Text = "No Fuel"
            fuelTable50On = False
            FuelTable50List.Text = "No Fuel"
            fuelTable60On = False
            FuelTable60List.Text = "No Fuel"
            fuelTable70On = False
            FuelTable70List.Text = "No Fuel"
            fuelTable80On = False
            FuelTable80List.Text = "No Fuel"
            fuelTable90On = False
            FuelTable90List.Text = "No Fuel"
            fuelTable100On = False
            FuelTable100List.Text = "No Fuel"
            chgOffsetOn = False
            ChgOffsetList.Text = "No Fuel"
            maxAutoChgRateOn = False
            MaxAutoChgRateList.Text = "No Fuel"
        End If

        ' The two branches are exclusive. Without balance nodes (value 0) the balancing and
        ' safety-charge settings are disabled. With nodes, the unbalanced-cell detection settings
        ' are disabled instead. In both cases the other group keeps whatever earlier rules
        ' decided.
        If LoadRequireNodesVal(PresetSelected) = 0 Then
            balanceModeOn = False
            BalanceModeList.Text = "Unbalanced Charge"
            balanceSpeed16xOn = False
            BalanceSpeed16xList.Text = "Unbalanced Charge"
            balanceStartVoltsOn = False
            BalanceStartVoltsList.Text = "Unbalanced Charge"
            balSetPointOn = False
            BalSetPointList.Text = "Unbalanced Charge"
            balChargeOn = False
            BalChargeList.Text = "Unbalanced Charge"
            balDischargeOn = False
            BalDischargeList.Text = "Unbalanced Charge"
            balDeadBandOn = False
            BalDeadBandList.Text = "Unbalanced Charge"
            balAmpsLimitOn = False
            BalAmpsLimitList.Text = "Unbalanced Charge"
            balanceCSETOn = False
            BalanceCSETList.Text = "Unbalanced Charge"
            requireBalanceDoneOn = False
            RequireBalanceDoneList.Text = "Unbalanced Charge"
            requireChgVoltsOn = False
            RequireChgVoltsList.Text = "Unbalanced Charge"
            safetyChgMaxOn = False
            SafetyChgMaxList.Text = "Unbalanced Charge"
            safetyChgDiffOn = False
            SafetyChgDiffList.Text = "Unbalanced Charge"
            safetyChgAmpsOn = False
            SafetyChgAmpsList.Text = "Unbalanced Charge"
            safetyChgStopOn = False
            SafetyChgStopList.Text = "Unbalanced Charge"
        Else
            unbalCellLimitOn = False
            UnbalCellLimitList.Text = "Uses Balance Nodes"
            unbalAutoCellLimitOn = False
            UnbalAutoCellLimitList.Text = "Uses Balance Nodes"
            verifyCellsMinutesOn = False
            VerifyCellsMinutesList.Text = "Uses Balance Nodes"
            stopCellsChangeOn = False
            StopCellsChangeList.Text = "Uses Balance Nodes"
            cellDetectMaxVOn = False
            CellDetectMaxVList.Text = "Uses Balance Nodes"
            autoDetectMaxVOn = False
            AutoDetectMaxVList.Text = "Uses Balance Nodes"
            cellDetectMinVOn = False
            CellDetectMinVList.Text = "Uses Balance Nodes"
            ' With nodes in use and the CSET option at 1, the balance amps limit is not user-set.
            ' If the balance mode is also 0, the next check overwrites this text with "Balancers
            ' OFF".
            If LoadBalanceCSETVal(PresetSelected) = 1 Then
                balAmpsLimitOn = False
                BalAmpsLimitList.Text = "Set to CSET/10"
            End If
            ' Balance mode 0 disables every balancer tuning setting but leaves the mode selector
            ' enabled. Only when the balancers are on is the balance-charge value checked. A value
            ' of 0 then disables just the balance start volts.
            If LoadBalanceModeVal(PresetSelected) = 0 Then
                balanceSpeed16xOn = False
                BalanceSpeed16xList.Text = "Balancers OFF"
                balanceStartVoltsOn = False
                BalanceStartVoltsList.Text = "Balancers OFF"
                balSetPointOn = False
                BalSetPointList.Text = "Balancers OFF"
                balChargeOn = False
                BalChargeList.Text = "Balancers OFF"
                balDischargeOn = False
                BalDischargeList.Text = "Balancers OFF"
                balDeadBandOn = False
                BalDeadBandList.Text = "Balancers OFF"
                balAmpsLimitOn = False
                BalAmpsLimitList.Text = "Balancers OFF"
                balanceCSETOn = False
                BalanceCSETList.Text = "Balancers OFF"
                requireBalanceDoneOn = False
                RequireBalanceDoneList.Text = "Balancers OFF"
            ElseIf LoadBalChargeVal(PresetSelected) = 0 Then
                balanceStartVoltsOn = False
                BalanceStartVoltsList.Text = "Balance only at C.V."
            End If
        End If

        ' Select Case True runs only the first Case whose condition is True. A term mode of 1 with
        ' a non-zero NiCd detection value, or any value above 4, matches no Case, and then no
        ' termination flag is cleared here.
        Select Case True
            ' Term mode 0 disables all termination detail settings. Because this rule runs after
            ' the balance rule, its text wins on the require-balance-done and require-charge-volts
            ' lists.
            Case LoadTermModeVal(PresetSelected) = 0
                peakDetSkipMinOn = False
                PeakDetSkipMinList.Text = "Term. Not Selected"
                fallbackVoltsOn = False
                FallbackVoltsList.Text = "Term. Not Selected"
                reduceFallbackOn = False
                ReduceFallbackList.Text = "Term. Not Selected"
                cvTerminationOn = False
                CVTerminationList.Text = "Term. Not Selected"
                manualTermOn = False
                ManualTermList.Text = "Term. Not Selected"
                requireBalanceDoneOn = False
                RequireBalanceDoneList.Text = "Term. Not Selected"
                requireChgVoltsOn = False
                RequireChgVoltsList.Text = "Term. Not Selected"
                cvBadPackOn = False
                CVBadPackList.Text = "Term. Not Selected"
                cvTimeoutOn = False
                CVTimeoutList.Text = "Term. Not Selected"
            ' Term mode 1 keeps the CV-based settings but, without NiCd detection, drops the
            ' voltage fallback group and manual termination.
            Case LoadTermModeVal(PresetSelected) = 1 And LoadNiCdDetectionVal(PresetSelected) = 0
                peakDetSkipMinOn = False
                PeakDetSkipMinList.Text = "No Voltage Fallback"
                fallbackVoltsOn = False
                FallbackVoltsList.Text = "No Voltage Fallback"
                reduceFallbackOn = False
                ReduceFallbackList.Text = "No Voltage Fallback"
                manualTermOn = False
                ManualTermList.Text = "No Manual Termination"
            ' Term mode 2 is the only case that disables NiCd detection. It also disables the
            ' CV-related settings and manual termination, while leaving the fallback group
            ' enabled.
            Case LoadTermModeVal(PresetSelected) = 2
                cvTerminationOn = False
                CVTerminationList.Text = "No Current C/?"
                requireBalanceDoneOn = False
                RequireBalanceDoneList.Text = "No Current C/?"
                requireChgVoltsOn = False
                RequireChgVoltsList.Text = "No Current C/?"
                cvBadPackOn = False
                CVBadPackList.Text = "No Current C/?"
                niCdDetectionOn = False
                NiCdDetectionList.Text = "Peak Detect Termination"
                cvTimeoutOn = False
                CVTimeoutList.Text = "No Current C/?"
                manualTermOn = False
                ManualTermList.Text = "No Manual Termination"
            ' For term mode 3, the fallback group is disabled only when NiCd detection is 0. CV
            ' termination, require-balance-done and manual termination are disabled in either
            ' case.
            Case LoadTermModeVal(PresetSelected) = 3
                If LoadNiCdDetectionVal(PresetSelected) = 0 Then
                    peakDetSkipMinOn = False
                    PeakDetSkipMinList.Text = "Terminate on Chg. Volts"
                    fallbackVoltsOn = False
                    FallbackVoltsList.Text = "Terminate on Chg. Volts"
                    reduceFallbackOn = False
                    ReduceFallbackList.Text = "Terminate on Chg. Volts"
                End If
                cvTerminationOn = False
                CVTerminationList.Text = "Terminate on Chg. Volts"
                requireBalanceDoneOn = False
                RequireBalanceDoneList.Text = "Terminate on Chg. Volts"
                manualTermOn = False
                ManualTermList.Text = "No Manual Termination"
            ' Term mode 4 disables CV termination and the fallback group but leaves manual
            ' termination enabled.
            Case LoadTermModeVal(PresetSelected) = 4
                cvTerminationOn = False
                CVTerminationList.Text = "Manual Termination"
                peakDetSkipMinOn = False
                PeakDetSkipMinList.Text = "No Voltage Fallback"
                fallbackVoltsOn = False
                FallbackVoltsList.Text = "No Voltage Fallback"
                reduceFallbackOn = False
                ReduceFallbackList.Text = "No Voltage Fallback"
        End Select

        ' Trickle-only mode is the last flag rule that touches the charging settings, so its
        ' "Trickle Only" text replaces any earlier reason on these lists. Example: trickle-only 1
        ' with term mode 0 shows "Trickle Only" on CVTerminationList. It also disables the power
        ' mode and auto trickle selectors themselves.
        If LoadTrickleOnlyVal(PresetSelected) = 1 Then
            powerModeOn = False
            PowerModeList.Text = "Trickle Only"
            chargeAmpsOn = False
            ChargeAmpsList.Text = "Trickle Only"
            maxAutoChgRateOn = False
            MaxAutoChgRateList.Text = "Trickle Only"
            chargeVoltsOn = False
            ChargeVoltsList.Text = "Trickle Only"
            add8mVOn = False
            Add8mVList.Text = "Trickle Only"
            coldWeatherVoltsOn = False
            ColdWeatherVoltsList.Text = "Trickle Only"
            coldWeatherTempOn = False
            ColdWeatherTempList.Text = "Trickle Only"
            termModeOn = False
            TermModeList.Text = "Trickle Only"
            peakDetSkipMinOn = False
            PeakDetSkipMinList.Text = "Trickle Only"
            fallbackVoltsOn = False
            FallbackVoltsList.Text = "Trickle Only"
            reduceFallbackOn = False
            ReduceFallbackList.Text = "Trickle Only"
            cvTerminationOn = False
            CVTerminationList.Text = "Trickle Only"
            manualTermOn = False
            ManualTermList.Text = "Trickle Only"
            requireBalanceDoneOn = False
            RequireBalanceDoneList.Text = "Trickle Only"
            requireChgVoltsOn = False
            RequireChgVoltsList.Text = "Trickle Only"
            cvBadPackOn = False
            CVBadPackList.Text = "Trickle Only"
            cvTimeoutOn = False
            CVTimeoutList.Text = "Trickle Only"
            safetyChgMaxOn = False
            SafetyChgMaxList.Text = "Trickle Only"
            safetyChgDiffOn = False
            SafetyChgDiffList.Text = "Trickle Only"
            safetyChgAmpsOn = False
            SafetyChgAmpsList.Text = "Trickle Only"
            safetyChgStopOn = False
            SafetyChgStopList.Text = "Trickle Only"
            chgTimeOutOn = False
            ChgTimeOutList.Text = "Trickle Only"
            niCdDetectionOn = False
            NiCdDetectionList.Text = "Trickle Only"
            errorAmpsChangeOn = False
            ErrorAmpsChangeList.Text = "Trickle Only"
            maxAmpsOn = False
            MaxAmpsList.Text = "Trickle Only"
            autoTrickleOn = False
            AutoTrickleList.Text = "Trickle Only"
        End If

        ' A max auto charge rate of 0 calls SaveAutoChgRate for the preset with an empty string
        ' and False. It is the only call in this method other than the Load... reads and the final
        ' log write. The call happens on every run for such a preset, even when the preset is
        ' hidden or locked.
        If LoadMaxAutoChgRateVal(PresetSelected) = 0 Then
            SaveAutoChgRate(PresetSelected, "", False)
            autoAmpsModeOn = False
            AutoAmpsModeList.Text = MaxAutoChgRate0Str
            startAutoAmpsOn = False
            StartAutoAmpsList.Text = MaxAutoChgRate0Str
            maxAutoAmpsOn = False
            MaxAutoAmpsList.Text = MaxAutoChgRate0Str
        End If

        ' Each of the twelve screens is handled the same way. A screen value of 0 disables that
        ' screen's hide list and clears its text. The screen list itself is left as seeded.
        If LoadScreenVal(PresetSelected, 0) = 0 Then
            screen0HideOn = False
            Screen0HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 1) = 0 Then
            screen1HideOn = False
            Screen1HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 2) = 0 Then
            screen2HideOn = False
            Screen2HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 3) = 0 Then
            screen3HideOn = False
            Screen3HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 4) = 0 Then
            screen4HideOn = False
            Screen4HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 5) = 0 Then
            screen5HideOn = False
            Screen5HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 6) = 0 Then
            screen6HideOn = False
            Screen6HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 7) = 0 Then
            screen7HideOn = False
            Screen7HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 8) = 0 Then
            screen8HideOn = False
            Screen8HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 9) = 0 Then
            screen9HideOn = False
            Screen9HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 10) = 0 Then
            screen10HideOn = False
            Screen10HideList.Text = ""
        End If
        If LoadScreenVal(PresetSelected, 11) = 0 Then
            screen11HideOn = False
            Screen11HideList.Text = ""
        End If

        ' When LoadScreenSafety returns True for a screen, that screen's Example, Number and hide
        ' controls are disabled. Their text is not changed, so a hide list may already have been
        ' blanked by the check above.
        If LoadScreenSafety(PresetSelected, 0) Then
            screen0ExampleOn = False
            screen0HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 1) Then
            screen1ExampleOn = False
            screen1HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 2) Then
            screen2ExampleOn = False
            screen2HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 3) Then
            screen3ExampleOn = False
            screen3HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 4) Then
            screen4ExampleOn = False
            screen4HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 5) Then
            screen5ExampleOn = False
            screen5HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 6) Then
            screen6ExampleOn = False
            screen6HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 7) Then
            screen7ExampleOn = False
            screen7HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 8) Then
            screen8ExampleOn = False
            screen8HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 9) Then
            screen9ExampleOn = False
            screen9HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 10) Then
            screen10ExampleOn = False
            screen10HideOn = False
        End If
        If LoadScreenSafety(PresetSelected, 11) Then
            screen11ExampleOn = False
            screen11HideOn = False
        End If

        ' From here on each flag is copied unchanged. A label and its list always share one flag,
        ' so they are enabled or disabled together. The screen rows have no label: the hide list
        ' and the screen list take separate flags, and Example and Number share one.
        ChecksumLabel.Enabled = checksumOn
        ChecksumList.Enabled = checksumOn
        ShowValidatedLabel.Enabled = showValidatedOn
        ShowValidatedList.Enabled = showValidatedOn
        FrequencyLabel.Enabled = frequencyOn
        FrequencyList.Enabled = frequencyOn
        Inc5mALabel.Enabled = inc5mAOn
        Inc5mAList.Enabled = inc5mAOn
        TrickleCurrentLabel.Enabled = trickleCurrentOn
        TrickleCurrentList.Enabled = trickleCurrentOn
        VGain2PLabel.Enabled = vGain2POn
        VGain2PList.Enabled = vGain2POn
        CreatedONLabel.Enabled = createdONOn
        CreatedONList.Enabled = createdONOn
        VersionLabel.Enabled = versionOn
        VersionList.Enabled = versionOn
        RequireNodesLabel.Enabled = requireNodesOn
        RequireNodesList.Enabled = requireNodesOn
        StoreChgDschLabel.Enabled = storeChgDschOn
        StoreChgDschList.Enabled = storeChgDschOn
        CCCVDschLabel.Enabled = cccvDschOn
        CCCVDschList.Enabled = cccvDschOn
        EndDischargeLabel.Enabled = endDischargeOn
        EndDischargeList.Enabled = endDischargeOn
        CoolDownLabel.Enabled = coolDownOn
        CoolDownList.Enabled = coolDownOn
        DischargeModeLabel.Enabled = dischargeModeOn
        DischargeModeList.Enabled = dischargeModeOn
        DischargeProfileLabel.Enabled = dischargeProfileOn
        DischargeProfileList.Enabled = dischargeProfileOn
        ' The hide and screen lists of each screen are set in turn. The hide flag may have been
        ' cleared by the value or safety checks above; the screen flag never is.
        Screen0HideList.Enabled = screen0HideOn
        Screen0List.Enabled = screen0On
        Screen1HideList.Enabled = screen1HideOn
        Screen1List.Enabled = screen1On
        Screen2HideList.Enabled = screen2HideOn
        Screen2List.Enabled = screen2On
        Screen3HideList.Enabled = screen3HideOn
        Screen3List.Enabled = screen3On
        Screen4HideList.Enabled = screen4HideOn
        Screen4List.Enabled = screen4On
        Screen5HideList.Enabled = screen5HideOn
        Screen5List.Enabled = screen5On
        Screen6HideList.Enabled = screen6HideOn
        Screen6List.Enabled = screen6On
        Screen7HideList.Enabled = screen7HideOn
        Screen7List.Enabled = screen7On
        Screen8HideList.Enabled = screen8HideOn
        Screen8List.Enabled = screen8On
        Screen9HideList.Enabled = screen9HideOn
        Screen9List.Enabled = screen9On
        Screen10HideList.Enabled = screen10HideOn
        Screen10List.Enabled = screen10On
        Screen11HideList.Enabled = screen11HideOn
        Screen11List.Enabled = screen11On
        Screen0Example.Enabled = screen0ExampleOn
        Screen0Number.Enabled = screen0ExampleOn
        Screen1Example.Enabled = screen1ExampleOn
        Screen1Number.Enabled = screen1ExampleOn
        Screen2Example.Enabled = screen2ExampleOn
        Screen2Number.Enabled = screen2ExampleOn
        Screen3Example.Enabled = screen3ExampleOn
        Screen3Number.Enabled = screen3ExampleOn
        Screen4Example.Enabled = screen4ExampleOn
        Screen4Number.Enabled = screen4ExampleOn
        Screen5Example.Enabled = screen5ExampleOn
        Screen5Number.Enabled = screen5ExampleOn
        Screen6Example.Enabled = screen6ExampleOn
        Screen6Number.Enabled = screen6ExampleOn
        Screen7Example.Enabled = screen7ExampleOn
        Screen7Number.Enabled = screen7ExampleOn
        Screen8Example.Enabled = screen8ExampleOn
        Screen8Number.Enabled = screen8ExampleOn
        Screen9Example.Enabled = screen9ExampleOn
        Screen9Number.Enabled = screen9ExampleOn
        Screen10Example.Enabled = screen10ExampleOn
        Screen10Number.Enabled = screen10ExampleOn
        Screen11Example.Enabled = screen11ExampleOn
        Screen11Number.Enabled = screen11ExampleOn
        PackCapacityLabel.Enabled = packCapacityOn
        PackCapacityList.Enabled = packCapacityOn
        UseFuelLabel.Enabled = useFuelOn
        UseFuelList.Enabled = useFuelOn
        CustomFuelLabel.Enabled = customFuelOn
        CustomFuelList.Enabled = customFuelOn
        CellOverVoltageLabel.Enabled = cellOverVoltageOn
        CellOverVoltageList.Enabled = cellOverVoltageOn
        ZeroChargeLabel.Enabled = zeroChargeOn
        ZeroChargeList.Enabled = zeroChargeOn
        CellsLabel.Enabled = cellsOn
        CellsList.Enabled = cellsOn
        StartPacksLabel.Enabled = startPacksOn
        StartPacksList.Enabled = startPacksOn
        ' The lock controls are the only ones here that stay enabled on a locked, shown preset.
        LockPresetLabel.Enabled = lockPresetOn
        LockPresetList.Enabled = lockPresetOn
        ChemistryLabel.Enabled = chemistryOn
        ChemistryList.Enabled = chemistryOn
        ' Enabled only when developer mode is on and the preset is shown and unlocked.
        OptimizationLabel.Enabled = optimizationOn
        OptimizationList.Enabled = optimizationOn
        MaxAutoChgRateLabel.Enabled = maxAutoChgRateOn
        MaxAutoChgRateList.Enabled = maxAutoChgRateOn
        ChargeAmpsLabel.Enabled = chargeAmpsOn
        ChargeAmpsList.Enabled = chargeAmpsOn
        ChargeVoltsLabel.Enabled = chargeVoltsOn
        ChargeVoltsList.Enabled = chargeVoltsOn
        Add8mVLabel.Enabled = add8mVOn
        Add8mVList.Enabled = add8mVOn
        ColdWeatherVoltsLabel.Enabled = coldWeatherVoltsOn
        ColdWeatherVoltsList.Enabled = coldWeatherVoltsOn
        ColdWeatherTempLabel.Enabled = coldWeatherTempOn
        ColdWeatherTempList.Enabled = coldWeatherTempOn
        LowVoltRestoreLabel.Enabled = lowVoltRestoreOn
        LowVoltRestoreList.Enabled = lowVoltRestoreOn
        LowVoltTimeLabel.Enabled = lowVoltTimeOn
        LowVoltTimeList.Enabled = lowVoltTimeOn
        LowVoltRestoreALabel.Enabled = lowVoltRestoreAOn
        LowVoltRestoreAList.Enabled = lowVoltRestoreAOn
        TrickleOnlyLabel.Enabled = trickleOnlyOn
        TrickleOnlyList.Enabled = trickleOnlyOn
        AutoTrickleLabel.Enabled = autoTrickleOn
        AutoTrickleList.Enabled = autoTrickleOn
        FastAvgChgLabel.Enabled = fastAvgChgOn
        FastAvgChgList.Enabled = fastAvgChgOn
        FastAvgDschLabel.Enabled = fastAvgDschOn
        FastAvgDschList.Enabled = fastAvgDschOn
        TrickleTimeoutLabel.Enabled = trickleTimeoutOn
        TrickleTimeoutList.Enabled = trickleTimeoutOn
        DischargeAmpsLabel.Enabled = dischargeAmpsOn
        DischargeAmpsList.Enabled = dischargeAmpsOn
        DischargeVoltsLabel.Enabled = dischargeVoltsOn
        DischargeVoltsList.Enabled = dischargeVoltsOn
        CyclesLabel.Enabled = cyclesOn
        CyclesList.Enabled = cyclesOn
        DschTimeOutLabel.Enabled = dschTimeOutOn
        DschTimeOutList.Enabled = dschTimeOutOn
        BeepAtLabel.Enabled = beepAtOn
        BeepAtList.Enabled = beepAtOn
        AutoAmpsModeLabel.Enabled = autoAmpsModeOn
        AutoAmpsModeList.Enabled = autoAmpsModeOn
        StartAutoAmpsLabel.Enabled = startAutoAmpsOn
        StartAutoAmpsList.Enabled = startAutoAmpsOn
        MaxAutoAmpsLabel.Enabled = maxAutoAmpsOn
        MaxAutoAmpsList.Enabled = maxAutoAmpsOn
        FuelTable0Label.Enabled = fuelTable0On
        FuelTable0List.Enabled = fuelTable0On
        FuelTable10Label.Enabled = fuelTable10On
        FuelTable10List.Enabled = fuelTable10On
        FuelTable20Label.Enabled = fuelTable20On
        FuelTable20List.Enabled = fuelTable20On
        FuelTable30Label.Enabled = fuelTable30On
        FuelTable30List.Enabled = fuelTable30On
        FuelTable40Label.Enabled = fuelTable40On
        FuelTable40List.Enabled = fuelTable40On
        FuelTable50Label.Enabled = fuelTable50On
        FuelTable50List.Enabled = fuelTable50On
        FuelTable60Label.Enabled = fuelTable60On
        FuelTable60List.Enabled = fuelTable60On
        FuelTable70Label.Enabled = fuelTable70On
        FuelTable70List.Enabled = fuelTable70On
        FuelTable80Label.Enabled = fuelTable80On
        FuelTable80List.Enabled = fuelTable80On
        FuelTable90Label.Enabled = fuelTable90On
        FuelTable90List.Enabled = fuelTable90On
        FuelTable100Label.Enabled = fuelTable100On
        FuelTable100List.Enabled = fuelTable100On
        NiCdDetectionLabel.Enabled = niCdDetectionOn
        NiCdDetectionList.Enabled = niCdDetectionOn
        ErrorAmpsChangeLabel.Enabled = errorAmpsChangeOn
        ErrorAmpsChangeList.Enabled = errorAmpsChangeOn
        ChgOffsetLabel.Enabled = chgOffsetOn
        ChgOffsetList.Enabled = chgOffsetOn
        UnbalCellLimitLabel.Enabled = unbalCellLimitOn
        UnbalCellLimitList.Enabled = unbalCellLimitOn
        UnbalAutoCellLimitLabel.Enabled = unbalAutoCellLimitOn
        UnbalAutoCellLimitList.Enabled = unbalAutoCellLimitOn
        VerifyCellsMinutesLabel.Enabled = verifyCellsMinutesOn
        VerifyCellsMinutesList.Enabled = verifyCellsMinutesOn
        StopCellsChangeLabel.Enabled = stopCellsChangeOn
        StopCellsChangeList.Enabled = stopCellsChangeOn
        CellDetectMaxVLabel.Enabled = cellDetectMaxVOn
        CellDetectMaxVList.Enabled = cellDetectMaxVOn
        AutoDetectMaxVLabel.Enabled = autoDetectMaxVOn
        AutoDetectMaxVList.Enabled = autoDetectMaxVOn
        CellDetectMinVLabel.Enabled = cellDetectMinVOn
        CellDetectMinVList.Enabled = cellDetectMinVOn
        BalanceModeLabel.Enabled = balanceModeOn
        BalanceModeList.Enabled = balanceModeOn
        SafetyChgMaxLabel.Enabled = safetyChgMaxOn
        SafetyChgMaxList.Enabled = safetyChgMaxOn
        SafetyChgDiffLabel.Enabled = safetyChgDiffOn
        SafetyChgDiffList.Enabled = safetyChgDiffOn
        SafetyChgAmpsLabel.Enabled = safetyChgAmpsOn
        SafetyChgAmpsList.Enabled = safetyChgAmpsOn
        SafetyChgStopLabel.Enabled = safetyChgStopOn
        SafetyChgStopList.Enabled = safetyChgStopOn
        BalanceSpeed16xLabel.Enabled = balanceSpeed16xOn
        BalanceSpeed16xList.Enabled = balanceSpeed16xOn
        BalanceStartVoltsLabel.Enabled = balanceStartVoltsOn
        BalanceStartVoltsList.Enabled = balanceStartVoltsOn
        BalSetPointLabel.Enabled = balSetPointOn
        BalSetPointList.Enabled = balSetPointOn
        BalChargeLabel.Enabled = balChargeOn
        BalChargeList.Enabled = balChargeOn
        BalDischargeLabel.Enabled = balDischargeOn
        BalDischargeList.Enabled = balDischargeOn
        BalDeadBandLabel.Enabled = balDeadBandOn
        BalDeadBandList.Enabled = balDeadBandOn
        BalAmpsLimitLabel.Enabled = balAmpsLimitOn
        BalAmpsLimitList.Enabled = balAmpsLimitOn
        BalanceCSETLabel.Enabled = balanceCSETOn
        BalanceCSETList.Enabled = balanceCSETOn
        RequireBalanceDoneLabel.Enabled = requireBalanceDoneOn
        RequireBalanceDoneList.Enabled = requireBalanceDoneOn
        ReduceFallbackLabel.Enabled = reduceFallbackOn
        ReduceFallbackList.Enabled = reduceFallbackOn
        RequireChgVoltsLabel.Enabled = requireChgVoltsOn
        RequireChgVoltsList.Enabled = requireChgVoltsOn
        CVBadPackLabel.Enabled = cvBadPackOn
        CVBadPackList.Enabled = cvBadPackOn
        CVTimeoutLabel.Enabled = cvTimeoutOn
        CVTimeoutList.Enabled = cvTimeoutOn
        CVTerminationLabel.Enabled = cvTerminationOn
        CVTerminationList.Enabled = cvTerminationOn
        ManualTermLabel.Enabled = manualTermOn
        ManualTermList.Enabled = manualTermOn
        PeakDetSkipMinLabel.Enabled = peakDetSkipMinOn
        PeakDetSkipMinList.Enabled = peakDetSkipMinOn
        FallbackVoltsLabel.Enabled = fallbackVoltsOn
        FallbackVoltsList.Enabled = fallbackVoltsOn
        PowerModeLabel.Enabled = powerModeOn
        PowerModeList.Enabled = powerModeOn
        TermModeLabel.Enabled = termModeOn
        TermModeList.Enabled = termModeOn
        ChgTimeOutLabel.Enabled = chgTimeOutOn
        ChgTimeOutList.Enabled = chgTimeOutOn
        MaxAmpsLabel.Enabled = maxAmpsOn
        MaxAmpsList.Enabled = maxAmpsOn

        ' The logged time covers everything from the seeding of the flags to the last Enabled
        ' assignment. Example line: "EnablePresetDetails 3  12mS" for preset 3 taking 12
        ' milliseconds; there are two spaces before the time.
        stpw.Stop()
        WriteLogBox("EnablePresetDetails " & PresetSelected.ToString & "  " & stpw.ElapsedMilliseconds.ToString & "mS")


    End Sub

#End Region

End Class
