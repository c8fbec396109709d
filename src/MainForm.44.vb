' Rebuilds the option lists of a preset editor each time one of them gains focus, and stores a
' committed cool-down or cycles choice before re-applying the selected preset. Every GotFocus
' handler follows one pattern: clear the control's items, then append the array returned by a
' matching Load...Range function. The choices are therefore rebuilt from current state on every
' entry rather than filled once. Handlers that pass PresetSelected get choices that depend on the
' preset now chosen, while the others take no argument. The two commit handlers must save first
' and call ChangePreset afterwards, so the preset is re-applied with the new value already stored.
Imports System
Imports System.IO.Ports
Imports System.Drawing.Color
Imports Microsoft.VisualBasic
Imports System.Security.Permissions

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the user commits a choice in CoolDownList, not when code changes the
    ''' selection, so refilling the items in CoolDownList_GotFocus does not trigger a save or
    ''' re-apply.
    ''' </summary>
    Private Sub CoolDownList_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoolDownList.SelectionChangeCommitted

        ' The selected item's text is what gets stored, not its index, so SaveCoolDown receives
        ' the string exactly as LoadCoolDownRange produced it.
        SaveCoolDown(CoolDownList.SelectedItem.ToString)
        ' Re-applies the current preset once the save has finished, passing True. Swapping these
        ' two lines would re-apply the preset before the new cool-down value is stored.
        ChangePreset(PresetSelected, True)

    End Sub

    ''' <summary>
    ''' Follows the same commit flow as the cool-down handler, for the cycle count chosen in
    ''' CyclesList.
    ''' </summary>
    Private Sub CyclesList_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CyclesList.SelectionChangeCommitted

        ' Stores the chosen text with False as the second argument, a flag whose effect is decided
        ' inside SaveCycles.
        SaveCycles(CyclesList.SelectedItem.ToString, False)
        ' Comes after the save so that re-applying PresetSelected sees the cycles value just
        ' stored.
        ChangePreset(PresetSelected, True)

    End Sub

    ''' <summary>
    ''' Rebuilds the charge-current choices on entry. The range is computed for PresetSelected, so a
    ''' user who switches presets and then focuses this list gets choices for the new preset, not
    ''' stale ones from the old preset.
    ''' </summary>
    Private Sub ChargeAmpsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeAmpsList.GotFocus

        ' Clearing is required because AddRange appends. Without it, each focus would add another
        ' full copy of the range. Any current selection is dropped along with the old items.
        ChargeAmpsList.Items.Clear()
        ' The returned array becomes the whole item set. If it is empty, the list is left with no
        ' choices.
        ChargeAmpsList.Items.AddRange(LoadChargeAmpsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Takes no preset argument, so each focus reloads the same range whatever PresetSelected
    ''' holds.
    ''' </summary>
    Private Sub PowerModeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PowerModeList.GotFocus

        PowerModeList.Items.Clear()
        ' The array is added in the order it is returned, so the order shown is decided by
        ' LoadPowerModeRange.
        PowerModeList.Items.AddRange(LoadPowerModeRange())

    End Sub

    ''' <summary>
    ''' Optimization choices are refreshed the same way and do not depend on the current preset.
    ''' </summary>
    Private Sub OptimizationList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptimizationList.GotFocus

        OptimizationList.Items.Clear()
        OptimizationList.Items.AddRange(LoadOptimizationRange())

    End Sub

    ''' <summary>
    ''' CV-termination choices are preset-independent and are reloaded in full on each focus.
    ''' </summary>
    Private Sub CVTerminationList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVTerminationList.GotFocus

        CVTerminationList.Items.Clear()
        CVTerminationList.Items.AddRange(LoadCVTerminationRange())


    End Sub

    ''' <summary>
    ''' Manual-termination choices depend on PresetSelected, so they can differ between presets.
    ''' </summary>
    Private Sub ManualTermList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualTermList.GotFocus

        ManualTermList.Items.Clear()
        ' Passing PresetSelected at focus time, not at form load, means the value current at that
        ' moment is the one used.
        ManualTermList.Items.AddRange(LoadManualTermRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Discharge-current choices are rebuilt for the selected preset on every entry to the control.
    ''' </summary>
    Private Sub DischargeAmpsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DischargeAmpsList.GotFocus

        DischargeAmpsList.Items.Clear()
        ' Clear and AddRange run back to back on the UI thread, so the user never sees a
        ' half-filled list between the two calls.
        DischargeAmpsList.Items.AddRange(LoadDischargeAmpsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Safety maximum choices come from a fixed range with no preset argument.
    ''' </summary>
    Private Sub SafetyChgMaxList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SafetyChgMaxList.GotFocus

        SafetyChgMaxList.Items.Clear()
        SafetyChgMaxList.Items.AddRange(LoadSafetyChgMaxRange())

    End Sub

    ''' <summary>
    ''' Safety difference choices are reloaded on focus and do not vary with the preset.
    ''' </summary>
    Private Sub SafetyChgDiffList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SafetyChgDiffList.GotFocus

        SafetyChgDiffList.Items.Clear()
        SafetyChgDiffList.Items.AddRange(LoadSafetyChgDiffRange())

    End Sub

    ''' <summary>
    ''' Termination-mode choices are preset-independent.
    ''' </summary>
    Private Sub TermModeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TermModeList.GotFocus

        TermModeList.Items.Clear()
        TermModeList.Items.AddRange(LoadTermModeRange())

    End Sub

    ''' <summary>
    ''' Cell-count choices depend on PresetSelected, so a preset change shows up here the next time
    ''' the list is entered.
    ''' </summary>
    Private Sub CellsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellsList.GotFocus

        CellsList.Items.Clear()
        CellsList.Items.AddRange(LoadCellsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Start-pack choices are computed for the current preset.
    ''' </summary>
    Private Sub StartPacksList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartPacksList.GotFocus

        StartPacksList.Items.Clear()
        StartPacksList.Items.AddRange(LoadStartPacksRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Discharge-voltage choices vary with the selected preset and are recomputed on each focus.
    ''' </summary>
    Private Sub DischargeVoltsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DischargeVoltsList.GotFocus

        DischargeVoltsList.Items.Clear()
        DischargeVoltsList.Items.AddRange(LoadDischargeVoltsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Charge-voltage choices are also tied to PresetSelected, so they are rebuilt rather than
    ''' cached.
    ''' </summary>
    Private Sub ChargeVoltsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeVoltsList.GotFocus

        ChargeVoltsList.Items.Clear()
        ChargeVoltsList.Items.AddRange(LoadChargeVoltsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' The Add8mV choices come from a range with no preset argument.
    ''' </summary>
    Private Sub Add8mVList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add8mVList.GotFocus

        Add8mVList.Items.Clear()
        Add8mVList.Items.AddRange(LoadAdd8mVRange())

    End Sub

    ''' <summary>
    ''' Maximum auto charge-rate choices are reloaded from a preset-independent range.
    ''' </summary>
    Private Sub MaxAutoChgRateList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxAutoChgRateList.GotFocus

        MaxAutoChgRateList.Items.Clear()
        MaxAutoChgRateList.Items.AddRange(LoadMaxAutoChgRateRange())

    End Sub

    ''' <summary>
    ''' Pairs with CyclesList_SelectionChangeCommitted: this handler fills the choices, and that one
    ''' saves the committed pick.
    ''' </summary>
    Private Sub CyclesList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CyclesList.GotFocus

        CyclesList.Items.Clear()
        ' A refill here does not raise SelectionChangeCommitted, so focusing alone never calls
        ' SaveCycles.
        CyclesList.Items.AddRange(LoadCyclesRange())

    End Sub

    ''' <summary>
    ''' Validated-display choices are refreshed on every focus.
    ''' </summary>
    Private Sub ShowValidatedList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowValidatedList.GotFocus

        ShowValidatedList.Items.Clear()
        ShowValidatedList.Items.AddRange(LoadValidatedRange())

    End Sub

    ''' <summary>
    ''' Lock-preset choices come from a fixed range and ignore the current preset.
    ''' </summary>
    Private Sub LockPresetList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockPresetList.GotFocus

        LockPresetList.Items.Clear()
        LockPresetList.Items.AddRange(LoadLockPresetRange())

    End Sub

    ''' <summary>
    ''' Use-fuel choices are rebuilt each time the list is entered.
    ''' </summary>
    Private Sub UseFuelList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseFuelList.GotFocus

        UseFuelList.Items.Clear()
        UseFuelList.Items.AddRange(LoadUseFuelRange())

    End Sub

    ''' <summary>
    ''' Custom-fuel choices are preset-independent.
    ''' </summary>
    Private Sub CustomFuelList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomFuelList.GotFocus

        CustomFuelList.Items.Clear()
        CustomFuelList.Items.AddRange(LoadCustomFuelRange())

    End Sub

    ''' <summary>
    ''' Balance-mode choices are reloaded from a range with no preset argument.
    ''' </summary>
    Private Sub BalanceModeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceModeList.GotFocus

        BalanceModeList.Items.Clear()
        BalanceModeList.Items.AddRange(LoadBalanceModeRange())

    End Sub

    ''' <summary>
    ''' Frequency choices are refreshed on focus without reference to PresetSelected.
    ''' </summary>
    Private Sub FrequencyList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrequencyList.GotFocus

        FrequencyList.Items.Clear()
        FrequencyList.Items.AddRange(LoadFrequencyRange())

    End Sub

    ''' <summary>
    ''' Inc5mA choices follow the same clear-and-reload pattern.
    ''' </summary>
    Private Sub Inc5mAList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inc5mAList.GotFocus

        Inc5mAList.Items.Clear()
        Inc5mAList.Items.AddRange(LoadInc5mARange())

    End Sub

    ''' <summary>
    ''' Beep choices come from LoadBeepAtRange on every entry.
    ''' </summary>
    Private Sub BeepAtList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeepAtList.GotFocus

        BeepAtList.Items.Clear()
        BeepAtList.Items.AddRange(LoadBeepAtRange())

    End Sub

    ''' <summary>
    ''' Manual unbalance-limit choices are preset-independent.
    ''' </summary>
    Private Sub UnbalCellLimitList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnbalCellLimitList.GotFocus

        UnbalCellLimitList.Items.Clear()
        UnbalCellLimitList.Items.AddRange(LoadUnbalCellLimitRange())

    End Sub

    ''' <summary>
    ''' Automatic unbalance-limit choices use their own range, separate from UnbalCellLimitList.
    ''' </summary>
    Private Sub UnbalAutoCellLimitList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnbalAutoCellLimitList.GotFocus

        UnbalAutoCellLimitList.Items.Clear()
        UnbalAutoCellLimitList.Items.AddRange(LoadUnbalAutoCellLimitRange())

    End Sub

    ''' <summary>
    ''' Trickle-current choices depend on PresetSelected and are recomputed for the preset current
    ''' at focus time.
    ''' </summary>
    Private Sub TrickleCurrentList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrickleCurrentList.GotFocus

        TrickleCurrentList.Items.Clear()
        TrickleCurrentList.Items.AddRange(LoadTrickleCurrentRange(PresetSelected))


    End Sub

    ''' <summary>
    ''' Fallback-voltage choices take no preset argument.
    ''' </summary>
    Private Sub FallbackVoltsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FallbackVoltsList.GotFocus

        FallbackVoltsList.Items.Clear()
        FallbackVoltsList.Items.AddRange(LoadFallbackVoltsRange())

    End Sub

    ''' <summary>
    ''' Peak-detect skip choices are reloaded on each focus.
    ''' </summary>
    Private Sub PeakDetSkipMinList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeakDetSkipMinList.GotFocus

        PeakDetSkipMinList.Items.Clear()
        PeakDetSkipMinList.Items.AddRange(LoadPeakDetSkipMinRange())

    End Sub

    ''' <summary>
    ''' Cell-detect maximum choices come from a fixed range.
    ''' </summary>
    Private Sub CellDetectMaxVList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellDetectMaxVList.GotFocus

        CellDetectMaxVList.Items.Clear()
        CellDetectMaxVList.Items.AddRange(LoadCellDetectMaxVRange())

    End Sub

    ''' <summary>
    ''' Auto-detect maximum choices have their own range, distinct from the cell-detect one.
    ''' </summary>
    Private Sub AutoDetectMaxVList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoDetectMaxVList.GotFocus

        AutoDetectMaxVList.Items.Clear()
        AutoDetectMaxVList.Items.AddRange(LoadAutoDetectMaxVRange())

    End Sub

    ''' <summary>
    ''' Cell-detect minimum choices are refreshed the same way as the maximum.
    ''' </summary>
    Private Sub CellDetectMinVList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellDetectMinVList.GotFocus

        CellDetectMinVList.Items.Clear()
        CellDetectMinVList.Items.AddRange(LoadCellDetectMinVRange())

    End Sub

    ''' <summary>
    ''' Charge time-out choices are preset-independent.
    ''' </summary>
    Private Sub ChgTimeOutList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChgTimeOutList.GotFocus

        ChgTimeOutList.Items.Clear()
        ChgTimeOutList.Items.AddRange(LoadChgTimeOutRange())

    End Sub

    ''' <summary>
    ''' Maximum-current choices take no preset argument.
    ''' </summary>
    Private Sub MaxAmpsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxAmpsList.GotFocus

        MaxAmpsList.Items.Clear()
        MaxAmpsList.Items.AddRange(LoadMaxAmpsRange())

    End Sub

    ''' <summary>
    ''' Balance set-point choices are reloaded on focus.
    ''' </summary>
    Private Sub BalSetPointList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalSetPointList.GotFocus

        BalSetPointList.Items.Clear()
        BalSetPointList.Items.AddRange(LoadBalSetPointRange())

    End Sub

    ''' <summary>
    ''' Balance current-limit choices depend on PresetSelected.
    ''' </summary>
    Private Sub BalAmpsLimitList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalAmpsLimitList.GotFocus

        BalAmpsLimitList.Items.Clear()
        BalAmpsLimitList.Items.AddRange(LoadBalAmpsLimitRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Balance start-voltage choices are computed for the selected preset.
    ''' </summary>
    Private Sub BalanceStartVoltsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceStartVoltsList.GotFocus

        BalanceStartVoltsList.Items.Clear()
        BalanceStartVoltsList.Items.AddRange(LoadBalanceStartVoltsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Balance-speed choices come from a preset-independent range.
    ''' </summary>
    Private Sub BalanceSpeed16xList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceSpeed16xList.GotFocus

        BalanceSpeed16xList.Items.Clear()
        BalanceSpeed16xList.Items.AddRange(LoadBalanceSpeed16xRange())

    End Sub

    ''' <summary>
    ''' Chemistry choices are rebuilt without a preset argument, even though several other ranges
    ''' here are preset-specific.
    ''' </summary>
    Private Sub ChemistryList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChemistryList.GotFocus

        ChemistryList.Items.Clear()
        ChemistryList.Items.AddRange(LoadChemistryRange())

    End Sub

    ''' <summary>
    ''' Safety charge-current choices depend on PresetSelected, unlike the other safety lists in
    ''' this form.
    ''' </summary>
    Private Sub SafetyChgAmpsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SafetyChgAmpsList.GotFocus

        SafetyChgAmpsList.Items.Clear()
        SafetyChgAmpsList.Items.AddRange(LoadSafetyChgAmpsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Safety charge-stop choices use a fixed range.
    ''' </summary>
    Private Sub SafetyChgStopList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SafetyChgStopList.GotFocus

        SafetyChgStopList.Items.Clear()
        SafetyChgStopList.Items.AddRange(LoadSafetyChgStopRange())

    End Sub

    ''' <summary>
    ''' Low-voltage time choices are refreshed on focus.
    ''' </summary>
    Private Sub LowVoltTimeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowVoltTimeList.GotFocus

        LowVoltTimeList.Items.Clear()
        LowVoltTimeList.Items.AddRange(LoadLowVoltTimeRange())

    End Sub

    ''' <summary>
    ''' This list and LowVoltRestoreList use different loaders; only LowVoltRestoreList passes
    ''' PresetSelected.
    ''' </summary>
    Private Sub LowVoltRestoreAList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowVoltRestoreAList.GotFocus

        LowVoltRestoreAList.Items.Clear()
        LowVoltRestoreAList.Items.AddRange(LoadLowVoltRestoreARange())

    End Sub

    ''' <summary>
    ''' VGain2P choices are reloaded from a preset-independent range.
    ''' </summary>
    Private Sub VGain2PList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VGain2PList.GotFocus

        VGain2PList.Items.Clear()
        VGain2PList.Items.AddRange(LoadVGain2PRange())

    End Sub

    ''' <summary>
    ''' Dead-band choices follow the standard reload.
    ''' </summary>
    Private Sub BalDeadBandList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalDeadBandList.GotFocus

        BalDeadBandList.Items.Clear()
        BalDeadBandList.Items.AddRange(LoadBalDeadBandRange())

    End Sub

    ''' <summary>
    ''' Balance-during-charge choices are preset-independent.
    ''' </summary>
    Private Sub BalChargeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalChargeList.GotFocus

        BalChargeList.Items.Clear()
        BalChargeList.Items.AddRange(LoadBalChargeRange())

    End Sub

    ''' <summary>
    ''' Balance-during-discharge choices are loaded by a separate function from the charge-side
    ''' list.
    ''' </summary>
    Private Sub BalDischargeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalDischargeList.GotFocus

        BalDischargeList.Items.Clear()
        BalDischargeList.Items.AddRange(LoadBalDischargeRange())

    End Sub

    ''' <summary>
    ''' Charge-offset choices are reloaded on every focus.
    ''' </summary>
    Private Sub ChgOffsetList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChgOffsetList.GotFocus

        ChgOffsetList.Items.Clear()
        ChgOffsetList.Items.AddRange(LoadChgOffsetRange())

    End Sub

    ''' <summary>
    ''' Discharge time-out choices use a fixed range.
    ''' </summary>
    Private Sub DschTimeOutList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DschTimeOutList.GotFocus

        DschTimeOutList.Items.Clear()
        DschTimeOutList.Items.AddRange(LoadDschTimeOutRange())

    End Sub

    ''' <summary>
    ''' NiCd detection choices come from a range with no preset argument.
    ''' </summary>
    Private Sub NiCdDetectionList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NiCdDetectionList.GotFocus

        NiCdDetectionList.Items.Clear()
        NiCdDetectionList.Items.AddRange(LoadNiCdDetectionRange())

    End Sub

    ''' <summary>
    ''' Error current-change choices are refreshed on entry.
    ''' </summary>
    Private Sub ErrorAmpsChangeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorAmpsChangeList.GotFocus

        ErrorAmpsChangeList.Items.Clear()
        ErrorAmpsChangeList.Items.AddRange(LoadErrorAmpsChangeRange())

    End Sub

    ''' <summary>
    ''' Require-nodes choices are preset-independent.
    ''' </summary>
    Private Sub RequireNodesList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequireNodesList.GotFocus

        RequireNodesList.Items.Clear()
        RequireNodesList.Items.AddRange(LoadRequireNodesRange())

    End Sub

    ''' <summary>
    ''' Storage charge/discharge choices are reloaded on focus.
    ''' </summary>
    Private Sub StoreChgDschList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreChgDschList.GotFocus

        StoreChgDschList.Items.Clear()
        StoreChgDschList.Items.AddRange(LoadStoreChgDschRange())

    End Sub

    ''' <summary>
    ''' CCCV discharge choices use a fixed range.
    ''' </summary>
    Private Sub CCCVDschList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CCCVDschList.GotFocus

        CCCVDschList.Items.Clear()
        CCCVDschList.Items.AddRange(LoadCCCVDschRange())

    End Sub

    ''' <summary>
    ''' End-of-discharge choices are refreshed the same way.
    ''' </summary>
    Private Sub EndDischargeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndDischargeList.GotFocus

        EndDischargeList.Items.Clear()
        EndDischargeList.Items.AddRange(LoadEndDischargeRange())

    End Sub

    ''' <summary>
    ''' Fills the list that CoolDownList_SelectionChangeCommitted later reads. The saved value is
    ''' whatever text LoadCoolDownRange placed here.
    ''' </summary>
    Private Sub CoolDownList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoolDownList.GotFocus

        CoolDownList.Items.Clear()
        CoolDownList.Items.AddRange(LoadCoolDownRange())

    End Sub

    ''' <summary>
    ''' Starting auto-current choices depend on PresetSelected.
    ''' </summary>
    Private Sub StartAutoAmpsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartAutoAmpsList.GotFocus

        StartAutoAmpsList.Items.Clear()
        StartAutoAmpsList.Items.AddRange(LoadStartAutoAmpsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Maximum auto-current choices are also computed per preset, so they are recomputed together
    ''' with the start list when the preset changes.
    ''' </summary>
    Private Sub MaxAutoAmpsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxAutoAmpsList.GotFocus

        MaxAutoAmpsList.Items.Clear()
        MaxAutoAmpsList.Items.AddRange(LoadMaxAutoAmpsRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Balance CSET choices come from a preset-independent range.
    ''' </summary>
    Private Sub BalanceCSETList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceCSETList.GotFocus

        BalanceCSETList.Items.Clear()
        BalanceCSETList.Items.AddRange(LoadBalanceCSETRange())

    End Sub

    ''' <summary>
    ''' Zero-charge choices are reloaded on focus.
    ''' </summary>
    Private Sub ZeroChargeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroChargeList.GotFocus

        ZeroChargeList.Items.Clear()
        ZeroChargeList.Items.AddRange(LoadZeroChargeRange())

    End Sub

    ''' <summary>
    ''' Created-on choices are rebuilt from LoadCreatedONRange on each entry.
    ''' </summary>
    Private Sub CreatedONList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreatedONList.GotFocus

        CreatedONList.Items.Clear()
        CreatedONList.Items.AddRange(LoadCreatedONRange())

    End Sub

    ''' <summary>
    ''' Version choices are rebuilt from LoadVersionRange on each entry.
    ''' </summary>
    Private Sub VersionList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionList.GotFocus

        VersionList.Items.Clear()
        VersionList.Items.AddRange(LoadVersionRange())

    End Sub

    ''' <summary>
    ''' Discharge-mode choices use a fixed range.
    ''' </summary>
    Private Sub DischargeModeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DischargeModeList.GotFocus

        DischargeModeList.Items.Clear()
        DischargeModeList.Items.AddRange(LoadDischargeModeRange())

    End Sub

    ''' <summary>
    ''' Discharge-profile choices are preset-independent.
    ''' </summary>
    Private Sub DischargeProfileList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DischargeProfileList.GotFocus

        DischargeProfileList.Items.Clear()
        DischargeProfileList.Items.AddRange(LoadDischargeProfileRange())

    End Sub

    ''' <summary>
    ''' Low-voltage restore choices depend on PresetSelected, unlike LowVoltRestoreAList.
    ''' </summary>
    Private Sub LowVoltRestoreList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowVoltRestoreList.GotFocus

        LowVoltRestoreList.Items.Clear()
        LowVoltRestoreList.Items.AddRange(LoadLowVoltRestoreRange(PresetSelected))

    End Sub

    ''' <summary>
    ''' Cell over-voltage choices are reloaded without a preset argument.
    ''' </summary>
    Private Sub CellOverVoltageList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellOverVoltageList.GotFocus

        CellOverVoltageList.Items.Clear()
        CellOverVoltageList.Items.AddRange(LoadCellOverVoltageRange())

    End Sub

    ''' <summary>
    ''' Auto-current mode choices use a fixed range.
    ''' </summary>
    Private Sub AutoAmpsModeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoAmpsModeList.GotFocus

        AutoAmpsModeList.Items.Clear()
        AutoAmpsModeList.Items.AddRange(LoadAutoAmpsModeRange())

    End Sub

    ''' <summary>
    ''' All twelve ScreenNHideList handlers, Screen0 through Screen11, share LoadScreenHideRange, so
    ''' changing that function changes every one of these lists.
    ''' </summary>
    Private Sub Screen0HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen0HideList.GotFocus

        Screen0HideList.Items.Clear()
        ' Each hide list gets its own new set of items from the shared loader on focus, so lists
        ' not focused keep their older items.
        Screen0HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    ''' <summary>
    ''' Same shared hide range as Screen0HideList.
    ''' </summary>
    Private Sub Screen1HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen1HideList.GotFocus

        Screen1HideList.Items.Clear()
        Screen1HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen2HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen2HideList.GotFocus

        Screen2HideList.Items.Clear()
        Screen2HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen3HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen3HideList.GotFocus

        Screen3HideList.Items.Clear()
        Screen3HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen4HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen4HideList.GotFocus

        Screen4HideList.Items.Clear()
        Screen4HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen5HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen5HideList.GotFocus

        Screen5HideList.Items.Clear()
        Screen5HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen6HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen6HideList.GotFocus

        Screen6HideList.Items.Clear()
        Screen6HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen7HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen7HideList.GotFocus

        Screen7HideList.Items.Clear()
        Screen7HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen8HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen8HideList.GotFocus

        Screen8HideList.Items.Clear()
        Screen8HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen9HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen9HideList.GotFocus

        Screen9HideList.Items.Clear()
        Screen9HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    ''' <summary>
    ''' The last two hide lists, Screen10 and Screen11, follow the same pattern.
    ''' </summary>
    Private Sub Screen10HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen10HideList.GotFocus

        Screen10HideList.Items.Clear()
        Screen10HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    Private Sub Screen11HideList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen11HideList.GotFocus

        Screen11HideList.Items.Clear()
        Screen11HideList.Items.AddRange(LoadScreenHideRange())

    End Sub

    ''' <summary>
    ''' All twelve ScreenNList handlers, Screen0 through Screen11, share LoadScreenRange. Each is
    ''' filled on its own focus and does not depend on the preset.
    ''' </summary>
    Private Sub Screen0List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen0List.GotFocus

        Screen0List.Items.Clear()
        ' Only the focused control is refilled, so the other screen lists keep their current items
        ' until they are entered.
        Screen0List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen1List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen1List.GotFocus

        Screen1List.Items.Clear()
        Screen1List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen2List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen2List.GotFocus

        Screen2List.Items.Clear()
        Screen2List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen3List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen3List.GotFocus

        Screen3List.Items.Clear()
        Screen3List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen4List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen4List.GotFocus

        Screen4List.Items.Clear()
        Screen4List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen5List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen5List.GotFocus

        Screen5List.Items.Clear()
        Screen5List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen6List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen6List.GotFocus

        Screen6List.Items.Clear()
        Screen6List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen7List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen7List.GotFocus

        Screen7List.Items.Clear()
        Screen7List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen8List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen8List.GotFocus

        Screen8List.Items.Clear()
        Screen8List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen9List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen9List.GotFocus

        Screen9List.Items.Clear()
        Screen9List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen10List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen10List.GotFocus

        Screen10List.Items.Clear()
        Screen10List.Items.AddRange(LoadScreenRange())

    End Sub

    Private Sub Screen11List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen11List.GotFocus

        Screen11List.Items.Clear()
        Screen11List.Items.AddRange(LoadScreenRange())

    End Sub

    ''' <summary>
    ''' The eleven FuelTable lists, named in steps of ten from 0 to 100, all load from
    ''' LoadFuelTableRange, so every table entry offers the same set of choices.
    ''' </summary>
    Private Sub FuelTable0List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable0List.GotFocus

        FuelTable0List.Items.Clear()
        FuelTable0List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable10List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable10List.GotFocus

        FuelTable10List.Items.Clear()
        FuelTable10List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable20List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable20List.GotFocus

        FuelTable20List.Items.Clear()
        FuelTable20List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable30List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable30List.GotFocus

        FuelTable30List.Items.Clear()
        FuelTable30List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable40List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable40List.GotFocus

        FuelTable40List.Items.Clear()
        FuelTable40List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable50List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable50List.GotFocus

        FuelTable50List.Items.Clear()
        FuelTable50List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable60List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable60List.GotFocus

        FuelTable60List.Items.Clear()
        FuelTable60List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable70List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable70List.GotFocus

        FuelTable70List.Items.Clear()
        FuelTable70List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable80List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable80List.GotFocus

        FuelTable80List.Items.Clear()
        FuelTable80List.Items.AddRange(LoadFuelTableRange())

    End Sub

    Private Sub FuelTable90List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable90List.GotFocus

        FuelTable90List.Items.Clear()
        FuelTable90List.Items.AddRange(LoadFuelTableRange())

    End Sub

    ''' <summary>
    ''' FuelTable100List is the last entry in that series.
    ''' </summary>
    Private Sub FuelTable100List_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelTable100List.GotFocus

        FuelTable100List.Items.Clear()
        FuelTable100List.Items.AddRange(LoadFuelTableRange())

    End Sub

    ''' <summary>
    ''' Require-balance-done choices are reloaded on focus.
    ''' </summary>
    Private Sub RequireBalanceDoneList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequireBalanceDoneList.GotFocus

        RequireBalanceDoneList.Items.Clear()
        RequireBalanceDoneList.Items.AddRange(LoadRequireBalanceDoneRange())

    End Sub

    ''' <summary>
    ''' Reduce-fallback choices use a fixed range.
    ''' </summary>
    Private Sub ReduceFallbackList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReduceFallbackList.GotFocus

        ReduceFallbackList.Items.Clear()
        ReduceFallbackList.Items.AddRange(LoadReduceFallbackRange())

    End Sub

    ''' <summary>
    ''' Require-charge-voltage choices are preset-independent.
    ''' </summary>
    Private Sub RequireChgVoltsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RequireChgVoltsList.GotFocus

        RequireChgVoltsList.Items.Clear()
        RequireChgVoltsList.Items.AddRange(LoadRequireChgVoltsRange())

    End Sub

    ''' <summary>
    ''' CV bad-pack choices are refreshed on entry.
    ''' </summary>
    Private Sub CVBadPackList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVBadPackList.GotFocus

        CVBadPackList.Items.Clear()
        CVBadPackList.Items.AddRange(LoadCVBadPackRange())

    End Sub

    ''' <summary>
    ''' This CV timeout list is separate from ChgTimeOutList and DschTimeOutList and has its own
    ''' loader.
    ''' </summary>
    Private Sub CVTimeoutList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVTimeoutList.GotFocus

        CVTimeoutList.Items.Clear()
        CVTimeoutList.Items.AddRange(LoadCVTimeoutRange())

    End Sub

    ''' <summary>
    ''' Verify-cells minute choices come from a fixed range.
    ''' </summary>
    Private Sub VerifyCellsMinutesList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerifyCellsMinutesList.GotFocus

        VerifyCellsMinutesList.Items.Clear()
        VerifyCellsMinutesList.Items.AddRange(LoadVerifyCellsMinutesRange())

    End Sub

    ''' <summary>
    ''' Stop-on-cell-change choices are reloaded on focus.
    ''' </summary>
    Private Sub StopCellsChangeList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopCellsChangeList.GotFocus

        StopCellsChangeList.Items.Clear()
        StopCellsChangeList.Items.AddRange(LoadStopCellsChangeRange())

    End Sub

    ''' <summary>
    ''' Trickle timeout choices are preset-independent, whereas trickle current depends on
    ''' PresetSelected.
    ''' </summary>
    Private Sub TrickleTimeoutList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrickleTimeoutList.GotFocus

        TrickleTimeoutList.Items.Clear()
        TrickleTimeoutList.Items.AddRange(LoadTrickleTimeoutRange())

    End Sub

    ''' <summary>
    ''' Trickle-only choices use a fixed range.
    ''' </summary>
    Private Sub TrickleOnlyList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrickleOnlyList.GotFocus

        TrickleOnlyList.Items.Clear()
        TrickleOnlyList.Items.AddRange(LoadTrickleOnlyRange())

    End Sub

    ''' <summary>
    ''' Auto-trickle choices are refreshed on every entry.
    ''' </summary>
    Private Sub AutoTrickleList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoTrickleList.GotFocus

        AutoTrickleList.Items.Clear()
        AutoTrickleList.Items.AddRange(LoadAutoTrickleRange())

    End Sub

    ''' <summary>
    ''' Fast-average charge choices come from their own range.
    ''' </summary>
    Private Sub FastAvgChgList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastAvgChgList.GotFocus

        FastAvgChgList.Items.Clear()
        FastAvgChgList.Items.AddRange(LoadFastAvgChgRange())

    End Sub

    ''' <summary>
    ''' Fast-average discharge choices are loaded separately from the charge-side list.
    ''' </summary>
    Private Sub FastAvgDschList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastAvgDschList.GotFocus

        FastAvgDschList.Items.Clear()
        FastAvgDschList.Items.AddRange(LoadFastAvgDschRange())

    End Sub

    ''' <summary>
    ''' Cold-weather temperature choices are preset-independent.
    ''' </summary>
    Private Sub ColdWeatherTempList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColdWeatherTempList.GotFocus

        ColdWeatherTempList.Items.Clear()
        ColdWeatherTempList.Items.AddRange(LoadColdWeatherTempRange())

    End Sub

    ''' <summary>
    ''' Cold-weather voltage choices are the last list in this set that is refreshed on focus.
    ''' </summary>
    Private Sub ColdWeatherVoltsList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColdWeatherVoltsList.GotFocus

        ColdWeatherVoltsList.Items.Clear()
        ColdWeatherVoltsList.Items.AddRange(LoadColdWeatherVoltsRange())

    End Sub
End Class
