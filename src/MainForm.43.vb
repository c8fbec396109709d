Imports System.IO, System.IO.Ports, System.Xml
Imports System.Threading.Thread
Imports System.Deployment.Application



Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Combo Changes "

    ''' <summary>
    ''' Every handler in this region uses SelectionChangeCommitted, which the ComboBox raises only
    ''' for a choice made by the user, not when code sets SelectedIndex or SelectedItem. A refresh
    ''' that fills the lists from code therefore does not call these handlers again. Each handler
    ''' saves first and then calls ChangePreset(PresetSelected, True), so the refreshed view comes
    ''' after the new value is stored.
    ''' </summary>
    Private Sub LockPresetList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles LockPresetList.SelectionChangeCommitted
        ' The lock preset save takes only the item text, with no preset argument.
        Call SaveLockPreset(LockPresetList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the only handler in this region with no save call, and it never reads SelectedItem.
    ''' It therefore cannot fail on a missing item, and its only effect is the ChangePreset call.
    ''' </summary>
    Private Sub ShowValidatedList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowValidatedList.SelectionChangeCommitted
        ' This list only refreshes the preset view; nothing is saved from it here.
        Call ChangePreset(PresetSelected, True)
    End Sub

    Private Sub CreatedONList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreatedONList.SelectionChangeCommitted
        ' CreatedON, Version, StartPacks and the screen saves take PresetSelected explicitly. Most
        ' other saves take only the value.
        Call SaveCreatedON(CreatedONList.SelectedItem.ToString(), PresetSelected)
        ' The refresh gets the same PresetSelected that the save was given, so the stored
        ' created-on value and the reloaded view refer to the same preset.
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' SaveVersion is the only save here that takes the item text, the preset and a trailing False
    ''' together. SaveScreenHide also takes three arguments, but its last one is a slot number.
    ''' </summary>
    Private Sub VersionList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles VersionList.SelectionChangeCommitted
        Call SaveVersion(VersionList.SelectedItem.ToString(), PresetSelected, False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This save takes only the item text, with no preset number or flag. Any choice of which
    ''' preset receives the value happens inside SaveOptimization.
    ''' </summary>
    Private Sub OptimizationList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptimizationList.SelectionChangeCommitted
        Call SaveOptimization(OptimizationList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    Private Sub CellDetectMaxVList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellDetectMaxVList.SelectionChangeCommitted
        ' Like most handlers here, this passes the item's display text, not its index. Renaming or
        ' rewording list items changes what is handed to the save.
        Call SaveCellDetectMaxV(CellDetectMaxVList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This list and CellDetectMaxVList write through separate saves. Committing an auto-detect
    ''' maximum here does not touch the cell-detect maximum.
    ''' </summary>
    Private Sub AutoDetectMaxVList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoDetectMaxVList.SelectionChangeCommitted
        Call SaveAutoDetectMaxV(AutoDetectMaxVList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Only the minimum is saved. No comparison with CellDetectMaxVList or AutoDetectMaxVList is
    ''' made in this handler, so the ordering of minimum and maximum is not checked here.
    ''' </summary>
    Private Sub CellDetectMinVList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellDetectMinVList.SelectionChangeCommitted
        Call SaveCellDetectMinV(CellDetectMinVList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The committed text goes to SaveStopCellsChange as it stands. Whatever wording or units the
    ''' list items carry are part of the value handed over.
    ''' </summary>
    Private Sub StopCellsChangeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopCellsChangeList.SelectionChangeCommitted
        Call SaveStopCellsChange(StopCellsChangeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Nothing here converts the text to a number of minutes. Any parsing of the item text is left
    ''' to SaveVerifyCellsMinutes.
    ''' </summary>
    Private Sub VerifyCellsMinutesList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles VerifyCellsMinutesList.SelectionChangeCommitted
        Call SaveVerifyCellsMinutes(VerifyCellsMinutesList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' UnbalCellLimitList and UnbalAutoCellLimitList are saved by different calls, so either limit
    ''' can be set without changing the other.
    ''' </summary>
    Private Sub UnbalCellLimitList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnbalCellLimitList.SelectionChangeCommitted
        Call SaveUnbalCellLimit(UnbalCellLimitList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the automatic counterpart of the limit above and uses the same one-argument save
    ''' followed by a refresh.
    ''' </summary>
    Private Sub UnbalAutoCellLimitList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnbalAutoCellLimitList.SelectionChangeCommitted
        Call SaveUnbalAutoCellLimit(UnbalAutoCellLimitList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The cell count is passed as the item's display text, so SaveCells receives exactly the words
    ''' shown in CellsList.
    ''' </summary>
    Private Sub CellsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellsList.SelectionChangeCommitted
        Call SaveCells(CellsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' As with SaveCreatedON, PresetSelected goes in as the second argument, after the item text.
    ''' </summary>
    Private Sub StartPacksList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartPacksList.SelectionChangeCommitted
        Call SaveStartPacks(StartPacksList.SelectedItem.ToString(), PresetSelected)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the first handler here to pass False as a second argument. The False is fixed in
    ''' code and is not read from any control.
    ''' </summary>
    Private Sub LowVoltTimeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowVoltTimeList.SelectionChangeCommitted
        Call SaveLowVoltTime(LowVoltTimeList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub


    ''' <summary>
    ''' The A list has its own save. LowVoltRestoreList further down saves through
    ''' SaveLowVoltRestore, and both calls pass False.
    ''' </summary>
    Private Sub LowVoltRestoreAList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowVoltRestoreAList.SelectionChangeCommitted
        Call SaveLowVoltRestoreA(LowVoltRestoreAList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The committed item text is the save's only argument, and the preset refresh follows.
    ''' </summary>
    Private Sub VGain2PList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles VGain2PList.SelectionChangeCommitted
        Call SaveVGain2P(VGain2PList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' SaveColdWeatherTemp takes the trailing False, while ColdWeatherVoltsList further down calls
    ''' its save with the text alone.
    ''' </summary>
    Private Sub ColdWeatherTempList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColdWeatherTempList.SelectionChangeCommitted
        Call SaveColdWeatherTemp(ColdWeatherTempList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The item text is the first argument and is passed without trimming or any other change.
    ''' False follows it, as in the other two-argument saves.
    ''' </summary>
    Private Sub TrickleTimeoutList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrickleTimeoutList.SelectionChangeCommitted
        Call SaveTrickleTimeout(TrickleTimeoutList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Only the item text is passed, with no preset number or flag.
    ''' </summary>
    Private Sub FrequencyList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrequencyList.SelectionChangeCommitted
        Call SaveFrequency(FrequencyList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The display string goes to SaveInc5mA unchanged, so rewording the list's items changes the
    ''' value this save receives.
    ''' </summary>
    Private Sub Inc5mAList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Inc5mAList.SelectionChangeCommitted
        Call SaveInc5mA(Inc5mAList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The voltage goes over as text, not as a number. SaveChargeVolts receives exactly the string
    ''' the list displays.
    ''' </summary>
    Private Sub ChargeVoltsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChargeVoltsList.SelectionChangeCommitted
        Call SaveChargeVolts(ChargeVoltsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the same one-argument pattern. A commit always produces exactly one save followed by
    ''' one refresh.
    ''' </summary>
    Private Sub Add8mVList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Add8mVList.SelectionChangeCommitted
        Call SaveAdd8mV(Add8mVList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This save takes the text alone. MaxAutoAmpsList and StartAutoAmpsList further down call
    ''' their saves with a trailing False.
    ''' </summary>
    Private Sub MaxAutoChgRateList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxAutoChgRateList.SelectionChangeCommitted
        Call SaveMaxAutoChgRate(MaxAutoChgRateList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the first of the balance lists. Each balance list below writes through its own
    ''' one-argument save, so no balance setting is written by another list's handler.
    ''' </summary>
    Private Sub BalanceCSETList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalanceCSETList.SelectionChangeCommitted
        Call SaveBalanceCSET(BalanceCSETList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The amps limit is saved on its own. Nothing here relates it to BalChargeList or
    ''' BalDischargeList.
    ''' </summary>
    Private Sub BalAmpsLimitList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalAmpsLimitList.SelectionChangeCommitted
        Call SaveBalAmpsLimit(BalAmpsLimitList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' Like the other balance saves, this receives only the committed text.
    ''' </summary>
    Private Sub BalDeadBandList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalDeadBandList.SelectionChangeCommitted
        Call SaveBalDeadBand(BalDeadBandList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' BalChargeList and BalDischargeList below are separate settings with separate saves.
    ''' </summary>
    Private Sub BalChargeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalChargeList.SelectionChangeCommitted
        Call SaveBalCharge(BalChargeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the discharge side of the balance pair above, saved and then refreshed the same way.
    ''' </summary>
    Private Sub BalDischargeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalDischargeList.SelectionChangeCommitted
        Call SaveBalDischarge(BalDischargeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The set point goes to its save as display text. Changing the wording of the items changes
    ''' what is stored.
    ''' </summary>
    Private Sub BalSetPointList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalSetPointList.SelectionChangeCommitted
        Call SaveBalSetPoint(BalSetPointList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub


    ''' <summary>
    ''' The start voltage is saved independently of BalSetPointList. No check between the two is
    ''' made in this handler.
    ''' </summary>
    Private Sub BalanceStartVoltsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalanceStartVoltsList.SelectionChangeCommitted
        Call SaveBalanceStartVolts(BalanceStartVoltsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub


    ''' <summary>
    ''' The Handles clause names BalanceSpeed16xList with a lowercase x. VB identifiers are
    ''' case-insensitive, so this is the same control as in the method name.
    ''' </summary>
    Private Sub BalanceSpeed16XList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalanceSpeed16xList.SelectionChangeCommitted
        ' SaveBalanceSpeed16x gets only the item text, like the other balance lists.
        Call SaveBalanceSpeed16x(BalanceSpeed16xList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The choice goes to SaveRequireBalanceDone as text, and the refresh follows.
    ''' </summary>
    Private Sub RequireBalanceDoneList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RequireBalanceDoneList.SelectionChangeCommitted
        Call SaveRequireBalanceDone(RequireBalanceDoneList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' ReduceFallbackList and FallbackVoltsList further down write through separate saves.
    ''' </summary>
    Private Sub ReduceFallbackList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReduceFallbackList.SelectionChangeCommitted
        Call SaveReduceFallback(ReduceFallbackList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This save takes only the committed item text, with no preset number or flag.
    ''' </summary>
    Private Sub RequireChgVoltsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RequireChgVoltsList.SelectionChangeCommitted
        Call SaveRequireChgVolts(RequireChgVoltsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' CVBadPack, CVTimeout and CVTermination are each saved by their own handler. A commit in one
    ''' of them writes only that one setting.
    ''' </summary>
    Private Sub CVBadPackList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CVBadPackList.SelectionChangeCommitted
        Call SaveCVBadPack(CVBadPackList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The timeout goes over as the item's text. Any conversion to a time value is left to
    ''' SaveCVTimeout.
    ''' </summary>
    Private Sub CVTimeoutList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CVTimeoutList.SelectionChangeCommitted
        Call SaveCVTimeout(CVTimeoutList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the other CV lists: save the text, then refresh.
    ''' </summary>
    Private Sub CVTerminationList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CVTerminationList.SelectionChangeCommitted
        Call SaveCVTermination(CVTerminationList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The committed text is passed as the save's only argument.
    ''' </summary>
    Private Sub ManualTermList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManualTermList.SelectionChangeCommitted
        Call SaveManualTerm(ManualTermList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The fallback voltage is saved without reference to ReduceFallbackList above.
    ''' </summary>
    Private Sub FallbackVoltsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FallbackVoltsList.SelectionChangeCommitted
        Call SaveFallbackVolts(FallbackVoltsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The item text goes straight to SavePeakDetSkipMin, and the refresh follows.
    ''' </summary>
    Private Sub PeakDetSkipMinList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PeakDetSkipMinList.SelectionChangeCommitted
        Call SavePeakDetSkipMin(PeakDetSkipMinList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub


    ''' <summary>
    ''' This call passes False as its second argument, as DischargeAmpsList does below.
    ''' </summary>
    Private Sub DischargeVoltsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DischargeVoltsList.SelectionChangeCommitted
        Call SaveDischargeVolts(DischargeVoltsList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub


    ''' <summary>
    ''' This is the same two-argument form as DischargeVoltsList: item text first, then False.
    ''' </summary>
    Private Sub DischargeAmpsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DischargeAmpsList.SelectionChangeCommitted
        Call SaveDischargeAmps(DischargeAmpsList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The offset is passed as the item's display text, with no parsing here.
    ''' </summary>
    Private Sub ChgOffsetList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChgOffsetList.SelectionChangeCommitted
        Call SaveChgOffset(ChgOffsetList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub


    Private Sub FuelTable100List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable100List.SelectionChangeCommitted
        ' The second argument is the charge percentage of the fuel table row. The rows run from
        ' 100 down to 0 in steps of 10, and the 0 row is handled at FuelTable0List further down.
        Call SaveFuelTable(FuelTable100List.SelectedItem.ToString(), 100)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the 90 percent row. The percentage is written as a literal in each handler, so each
    ''' handler fixes its own row.
    ''' </summary>
    Private Sub FuelTable90List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable90List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable90List.SelectedItem.ToString(), 90)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the 80 percent row; the item text is saved against row 80.
    ''' </summary>
    Private Sub FuelTable80List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable80List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable80List.SelectedItem.ToString(), 80)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the 70 percent row, using the same text-then-row call.
    ''' </summary>
    Private Sub FuelTable70List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable70List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable70List.SelectedItem.ToString(), 70)
        Call ChangePreset(PresetSelected, True)
    End Sub
    Private Sub FuelTable60List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable60List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable60List.SelectedItem.ToString(), TrickleTimeout2Val)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the 50 percent row.
    ''' </summary>
    Private Sub FuelTable50List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable50List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable50List.SelectedItem.ToString(), 50)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the 40 percent row.
    ''' </summary>
    Private Sub FuelTable40List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable40List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable40List.SelectedItem.ToString(), 40)
        Call ChangePreset(PresetSelected, True)
    End Sub
    Private Sub FuelTable30List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable30List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable30List.SelectedItem.ToString(), TrickleTimeout1Val)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the 20 percent row.
    ''' </summary>
    Private Sub FuelTable20List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable20List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable20List.SelectedItem.ToString(), 20)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the 10 percent row; the 0 row follows the screen handlers further down.
    ''' </summary>
    Private Sub FuelTable10List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable10List.SelectionChangeCommitted
        Call SaveFuelTable(FuelTable10List.SelectedItem.ToString(), 10)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The third argument is the display slot, 0 to 11, and must equal the number in the list's
    ''' name. When copying a handler, change both the control in Handles and this number, or the
    ''' choice lands in another slot.
    ''' </summary>
    Private Sub Screen0HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen0HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen0HideList.SelectedItem.ToString(), PresetSelected, 0)
        Call ChangePreset(PresetSelected, True)

    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 1. Unlike the screen lists, the hide lists run no
    ''' IsSafetyScreen check before saving.
    ''' </summary>
    Private Sub Screen1HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen1HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen1HideList.SelectedItem.ToString(), PresetSelected, 1)
        Call ChangePreset(PresetSelected, True)

    End Sub
    ''' <summary>
    ''' The hide choice for slot 2 is stored against PresetSelected, which is passed explicitly, as
    ''' in the CreatedON and StartPacks saves.
    ''' </summary>
    Private Sub Screen2HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen2HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen2HideList.SelectedItem.ToString(), PresetSelected, 2)
        Call ChangePreset(PresetSelected, True)

    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 3. The list, the Handles clause and the 3 must all agree.
    ''' </summary>
    Private Sub Screen3HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen3HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen3HideList.SelectedItem.ToString(), PresetSelected, 3)
        Call ChangePreset(PresetSelected, True)

    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 4 for PresetSelected, and the refresh follows.
    ''' </summary>
    Private Sub Screen4HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen4HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen4HideList.SelectedItem.ToString(), PresetSelected, 4)
        Call ChangePreset(PresetSelected, True)

    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 5, with no safety check and no example label update.
    ''' </summary>
    Private Sub Screen5HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen5HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen5HideList.SelectedItem.ToString(), PresetSelected, 5)
        Call ChangePreset(PresetSelected, True)

    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 6. Unlike the ScreenNList handlers, no ScreenNExample
    ''' label is touched here.
    ''' </summary>
    Private Sub Screen6HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen6HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen6HideList.SelectedItem.ToString(), PresetSelected, 6)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 7, with the item text as the first argument.
    ''' </summary>
    Private Sub Screen7HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen7HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen7HideList.SelectedItem.ToString(), PresetSelected, 7)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 8 for the current preset.
    ''' </summary>
    Private Sub Screen8HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen8HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen8HideList.SelectedItem.ToString(), PresetSelected, 8)
        Call ChangePreset(PresetSelected, True)

    End Sub
    ''' <summary>
    ''' This saves the hide state of slot 9.
    ''' </summary>
    Private Sub Screen9HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen9HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen9HideList.SelectedItem.ToString(), PresetSelected, 9)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' Slot 10 passes a two-digit slot number but otherwise works the same as the single-digit
    ''' slots.
    ''' </summary>
    Private Sub Screen10HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen10HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen10HideList.SelectedItem.ToString(), PresetSelected, 10)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' Slot 11 is the highest hide slot, matching the 0 to 11 range of the screen lists.
    ''' </summary>
    Private Sub Screen11HideList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen11HideList.SelectionChangeCommitted
        Call SaveScreenHide(Screen11HideList.SelectedItem.ToString(), PresetSelected, 11)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Screen lists pick which screen sits in a slot, while the hide lists above set whether that
    ''' slot is hidden. Both use the same slot numbers, 0 to 11.
    ''' </summary>
    Private Sub Screen0List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen0List.SelectionChangeCommitted
        ' Choosing a safety screen is refused unless AdvancedProperties is checked and
        ' ShowDeveloper is also set; either one alone is not enough. VB's And does not
        ' short-circuit, so IsSafetyScreen is called even when the override holds. On refusal
        ' nothing is saved, the example text is not updated and ChangePreset is not called.
        If IsSafetyScreen(Screen0List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            ' This slot's message says only "added", while the other slots also say "moved". The
            ' rule applied is the same.
            MsgBox("Safety Screens cannot be added.", MsgBoxStyle.Information, Title)
        Else
            ' Screen lists pass SelectedIndex, not item text. The order of items in every
            ' ScreenNList therefore has to match the numbering that IsSafetyScreen and
            ' SaveScreenIndex use, and reordering the list items changes what gets stored.
            Call SaveScreenIndex(Screen0List.SelectedIndex, PresetSelected, 0)
            ' The example text is read after the save and before ChangePreset, and only for slot
            ' 0. Reading it first would show the screen that was there before.
            Screen0Example.Text = LoadScreenText(PresetSelected, 0)
            ' On the accepted path the refresh comes last, after both the save and the example
            ' label update.
            Call ChangePreset(PresetSelected, True)
        End If

    End Sub


    ''' <summary>
    ''' Slots 1 to 11 apply the same safety rule and override as slot 0, differing only in slot
    ''' number and example label.
    ''' </summary>
    Private Sub Screen1List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen1List.SelectionChangeCommitted
        ' With AdvancedProperties checked but ShowDeveloper off, the right side is Not False,
        ' which is True, so a safety index is refused. Only with both set is it Not True, which is
        ' False, and any index passes.
        If IsSafetyScreen(Screen1List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            ' On refusal slot 1's stored screen stays as it was, so Screen1Example still shows the
            ' text loaded before this choice.
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen1List.SelectedIndex, PresetSelected, 1)
            ' The label, the list and both 1s belong together. Copying this block for another slot
            ' means changing all four.
            Screen1Example.Text = LoadScreenText(PresetSelected, 1)
            Call ChangePreset(PresetSelected, True)
        End If

    End Sub


    Private Sub Screen2List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen2List.SelectionChangeCommitted

        ' IsSafetyScreen receives only the list index, not the slot number, so the same screens
        ' are refused in slot 2 as in every other slot.
        If IsSafetyScreen(Screen2List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen2List.SelectedIndex, PresetSelected, 2)
            Screen2Example.Text = LoadScreenText(PresetSelected, 2)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub

    Private Sub Screen3List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen3List.SelectionChangeCommitted

        ' When IsSafetyScreen returns False for the index, the whole condition is False whatever
        ' the override flags hold, and the save always runs.
        If IsSafetyScreen(Screen3List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen3List.SelectedIndex, PresetSelected, 3)
            Screen3Example.Text = LoadScreenText(PresetSelected, 3)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub

    Private Sub Screen4List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen4List.SelectionChangeCommitted

        ' For a safety index with AdvancedProperties unchecked, Not (False And ShowDeveloper) is
        ' True, so the message shows and slot 4 keeps its stored screen.
        If IsSafetyScreen(Screen4List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen4List.SelectedIndex, PresetSelected, 4)
            Screen4Example.Text = LoadScreenText(PresetSelected, 4)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub

    Private Sub Screen5List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen5List.SelectionChangeCommitted

        ' The slot number 5 appears in SaveScreenIndex and LoadScreenText, and Screen5Example is
        ' the label that is set. All three must match the list named in Handles.
        If IsSafetyScreen(Screen5List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen5List.SelectedIndex, PresetSelected, 5)
            Screen5Example.Text = LoadScreenText(PresetSelected, 5)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub

    Private Sub Screen6List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen6List.SelectionChangeCommitted

        ' On refusal ChangePreset is not called, so a refused choice in slot 6 triggers no refresh
        ' of the form.
        If IsSafetyScreen(Screen6List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen6List.SelectedIndex, PresetSelected, 6)
            Screen6Example.Text = LoadScreenText(PresetSelected, 6)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub

    Private Sub Screen7List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen7List.SelectionChangeCommitted

        ' Because And does not short-circuit, AdvancedProperties.Checked and ShowDeveloper are
        ' both read on every commit in slot 7, whatever IsSafetyScreen returns.
        If IsSafetyScreen(Screen7List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen7List.SelectedIndex, PresetSelected, 7)
            Screen7Example.Text = LoadScreenText(PresetSelected, 7)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub

    Private Sub Screen8List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen8List.SelectionChangeCommitted
        ' Slot 8 shows the same refusal text as slots 1 to 11; only slot 0's message differs.
        If IsSafetyScreen(Screen8List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen8List.SelectedIndex, PresetSelected, 8)
            Screen8Example.Text = LoadScreenText(PresetSelected, 8)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub
    Private Sub Screen9List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen9List.SelectionChangeCommitted

        ' The accepted path for slot 9 is save, then reload Screen9Example, then refresh.
        ' Reversing the first two would show the previous screen.
        If IsSafetyScreen(Screen9List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen9List.SelectedIndex, PresetSelected, 9)
            Screen9Example.Text = LoadScreenText(PresetSelected, 9)
            Call ChangePreset(PresetSelected, True)
        End If

    End Sub
    Private Sub Screen10List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen10List.SelectionChangeCommitted
        ' The slot number 10 goes to both SaveScreenIndex and LoadScreenText, so the label reads
        ' back the slot that was just written.
        If IsSafetyScreen(Screen10List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen10List.SelectedIndex, PresetSelected, 10)
            Screen10Example.Text = LoadScreenText(PresetSelected, 10)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub
    Private Sub Screen11List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Screen11List.SelectionChangeCommitted
        ' Slot 11 is the last screen slot and applies the same check as the others.
        If IsSafetyScreen(Screen11List.SelectedIndex) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Safety Screens cannot be added or moved.", MsgBoxStyle.Information, Title)
        Else
            Call SaveScreenIndex(Screen11List.SelectedIndex, PresetSelected, 11)
            Screen11Example.Text = LoadScreenText(PresetSelected, 11)
            Call ChangePreset(PresetSelected, True)
        End If
    End Sub
    ''' <summary>
    ''' The 0 percent row sits apart from the other fuel table handlers but follows the same
    ''' save-then-refresh pattern.
    ''' </summary>
    Private Sub FuelTable0List_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelTable0List.SelectionChangeCommitted
        ' The 0 row passes the literal 0 as its percentage, like the 100 to 10 rows above.
        Call SaveFuelTable(FuelTable0List.SelectedItem.ToString(), 0)
        Call ChangePreset(PresetSelected, True)
    End Sub

    Private Sub MaxAutoAmpsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxAutoAmpsList.SelectionChangeCommitted
        ' Several saves take a second argument of False. Every call in this region passes False
        ' for it.
        Call SaveMaxAutoAmps(MaxAutoAmpsList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' Like SaveMaxAutoAmps, this passes the item text followed by False.
    ''' </summary>
    Private Sub StartAutoAmpsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartAutoAmpsList.SelectionChangeCommitted
        Call SaveStartAutoAmps(StartAutoAmpsList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The mode goes over as text with no flag, unlike the two auto-amps lists above.
    ''' </summary>
    Private Sub AutoAmpsModeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoAmpsModeList.SelectionChangeCommitted
        Call SaveAutoAmpsMode(AutoAmpsModeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The item text is the save's only argument, and the refresh follows.
    ''' </summary>
    Private Sub BeepAtList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeepAtList.SelectionChangeCommitted
        Call SaveBeepAt(BeepAtList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Runs on Leave, not on a list commit, because the capacity is typed as free text. It is
    ''' rounded, clamped, saved and the preset refreshed every time focus leaves the box, even when
    ''' the text was not changed.
    ''' </summary>
    Private Sub PackCapacityList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PackCapacityList.Leave
        ' At the top end, 81918 gives Int(81920.5 / 5) = 16384, so 81920, which the upper limit
        ' then cuts to 81915. An entry of 90000 rounds to itself and is cut the same way.
        Dim iTemp As Integer
        ' RVal's result goes straight into an Integer, so the rounding below works on whole
        ' numbers.
        iTemp = RVal(PackCapacityList.Text)
        ' Rounds to the nearest multiple of 5, with halves going up. For example, 1237 gives
        ' Int(1239.5 / 5) = 247, so 1235, and 1238 gives Int(1240.5 / 5) = 248, so 1240. Int's
        ' result is already whole, so storing it in the Integer loses nothing. Int floors, so a
        ' negative entry can round further down, but the next line raises it to 0.
        iTemp = Int((iTemp + 2.5) / 5) * 5
        ' For -7, Int(-4.5 / 5) = Int(-0.9) = -1, which gives -5, and this line raises that to 0.
        ' Any entry of -3 or below goes the same way, while -2 to 2 round to 0 directly.
        If iTemp < 0 Then iTemp = 0
        ' 81915 is 16383 steps of 5 and is the largest capacity kept. Anything above it is cut
        ' back to it, not rejected.
        If iTemp > 81915 Then iTemp = 81915
        ' The box is rewritten before saving, so SavePackCapacity always receives the normalised
        ' text, such as "1235mAh", rather than what was typed. The user also sees the rounded and
        ' clamped value.
        PackCapacityList.Text = Format(iTemp, "0") + "mAh"
        ' The save gets the box's rewritten text, so the clamp and rounding above are the only
        ' limits applied before saving.
        Call SavePackCapacity(PackCapacityList.Text)
        ' Leave also fires when code moves focus away from the box, so a focus change made by code
        ' triggers this same save and refresh.
        Call ChangePreset(PresetSelected, True)

    End Sub


    Private Sub MaxAmpsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaxAmpsList.SelectionChangeCommitted
        ' The handlers from here on follow the same rule: the save is called with the committed
        ' item text, then the preset is refreshed.
        Call SaveMaxAmps(MaxAmpsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)

    End Sub

    ''' <summary>
    ''' DschTimeOutList and ChgTimeOutList below are saved by separate one-argument calls.
    ''' </summary>
    Private Sub DschTimeOutList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DschTimeOutList.SelectionChangeCommitted
        Call SaveDschTimeOut(DschTimeOutList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)

    End Sub

    ''' <summary>
    ''' The charge timeout is passed as the item's text, with no parsing here.
    ''' </summary>
    Private Sub ChgTimeOutList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChgTimeOutList.SelectionChangeCommitted
        Call SaveChgTimeOut(ChgTimeOutList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)

    End Sub

    ''' <summary>
    ''' Of the safety-charge lists, Amps and Stop use one-argument saves, while Max and Diff further
    ''' down pass a trailing False.
    ''' </summary>
    Private Sub SafetyChgAmpsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SafetyChgAmpsList.SelectionChangeCommitted
        Call SaveSafetyChgAmps(SafetyChgAmpsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The stop setting is saved alone. No comparison with SafetyChgAmpsList is made in this
    ''' handler.
    ''' </summary>
    Private Sub SafetyChgStopList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SafetyChgStopList.SelectionChangeCommitted
        Call SaveSafetyChgStop(SafetyChgStopList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The committed text goes to SaveCellOverVoltage, and the refresh follows.
    ''' </summary>
    Private Sub CellOverVoltageList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellOverVoltageList.SelectionChangeCommitted
        Call SaveCellOverVoltage(CellOverVoltageList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' PowerModeList and BalanceModeList both pass False after the item text.
    ''' </summary>
    Private Sub PowerModeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PowerModeList.SelectionChangeCommitted
        Call SavePowerMode(PowerModeList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This has the same two-argument shape as PowerModeList above.
    ''' </summary>
    Private Sub BalanceModeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalanceModeList.SelectionChangeCommitted
        Call SaveBalanceMode(BalanceModeList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This save takes only the item text, with no preset number or flag.
    ''' </summary>
    Private Sub NiCdDetectionList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles NiCdDetectionList.SelectionChangeCommitted
        Call SaveNiCdDetection(NiCdDetectionList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The display string is handed over as the value.
    ''' </summary>
    Private Sub ErrorAmpsChangeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorAmpsChangeList.SelectionChangeCommitted
        Call SaveErrorAmpsChange(ErrorAmpsChangeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The termination mode is saved as text, and the refresh follows.
    ''' </summary>
    Private Sub TermModeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles TermModeList.SelectionChangeCommitted

        Call SaveTermMode(TermModeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' UseFuelList and CustomFuelList are separate from the FuelTable row lists and save through
    ''' their own calls, which take no row number.
    ''' </summary>
    Private Sub UseFuelList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseFuelList.SelectionChangeCommitted
        Call SaveUseFuel(UseFuelList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This save takes only the item text, unlike SaveFuelTable, which also takes a row percentage.
    ''' </summary>
    Private Sub CustomFuelList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomFuelList.SelectionChangeCommitted
        Call SaveCustomFuel(CustomFuelList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' DischargeModeList and DischargeProfileList below each write only their own setting.
    ''' </summary>
    Private Sub DischargeModeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DischargeModeList.SelectionChangeCommitted
        Call SaveDischargeMode(DischargeModeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The profile goes over as the item's display text.
    ''' </summary>
    Private Sub DischargeProfileList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DischargeProfileList.SelectionChangeCommitted
        Call SaveDischargeProfile(DischargeProfileList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub


    ''' <summary>
    ''' The choice goes to SaveZeroCharge as text, with no flag or preset number.
    ''' </summary>
    Private Sub ZeroChargeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZeroChargeList.SelectionChangeCommitted
        Call SaveZeroCharge(ZeroChargeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the restore list without the A suffix; it also passes False, like
    ''' LowVoltRestoreAList.
    ''' </summary>
    Private Sub LowVoltRestoreList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowVoltRestoreList.SelectionChangeCommitted
        Call SaveLowVoltRestore(LowVoltRestoreList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This save takes the text alone, while the cold weather temperature save further up also
    ''' passes False.
    ''' </summary>
    Private Sub ColdWeatherVoltsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColdWeatherVoltsList.SelectionChangeCommitted
        Call SaveColdWeatherVolts(ColdWeatherVoltsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' SafetyChgMaxList and SafetyChgDiffList pass False after the text, unlike the Amps and Stop
    ''' lists.
    ''' </summary>
    Private Sub SafetyChgMaxList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SafetyChgMaxList.SelectionChangeCommitted
        Call SaveSafetyChgMax(SafetyChgMaxList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This has the same two-argument shape as SafetyChgMaxList.
    ''' </summary>
    Private Sub SafetyChgDiffList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SafetyChgDiffList.SelectionChangeCommitted
        Call SaveSafetyChgDiff(SafetyChgDiffList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Changing chemistry goes through the same save-then-refresh path as any other list. Nothing
    ''' in this handler resets the other settings.
    ''' </summary>
    Private Sub ChemistryList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChemistryList.SelectionChangeCommitted
        Call SaveChemistry(ChemistryList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The charge current is passed as display text, and the refresh follows.
    ''' </summary>
    Private Sub ChargeAmpsList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChargeAmpsList.SelectionChangeCommitted
        Call SaveChargeAmps(ChargeAmpsList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The trickle current goes to its save with no flag, while TrickleOnlyList and AutoTrickleList
    ''' below pass False.
    ''' </summary>
    Private Sub TrickleCurrentList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrickleCurrentList.SelectionChangeCommitted
        Call SaveTrickleCurrent(TrickleCurrentList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The item text is followed by False.
    ''' </summary>
    Private Sub TrickleOnlyList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrickleOnlyList.SelectionChangeCommitted
        Call SaveTrickleOnly(TrickleOnlyList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This has the same two-argument form as TrickleOnlyList.
    ''' </summary>
    Private Sub AutoTrickleList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoTrickleList.SelectionChangeCommitted
        Call SaveAutoTrickle(AutoTrickleList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' FastAvgChgList and FastAvgDschList both pass False after the item text.
    ''' </summary>
    Private Sub FastAvgChgList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FastAvgChgList.SelectionChangeCommitted
        Call SaveFastAvgChg(FastAvgChgList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This is the discharge counterpart of the list above, with the same call shape.
    ''' </summary>
    Private Sub FastAvgDschList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FastAvgDschList.SelectionChangeCommitted
        Call SaveFastAvgDsch(FastAvgDschList.SelectedItem.ToString(), False)
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This save takes only the committed item text.
    ''' </summary>
    Private Sub RequireNodesList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RequireNodesList.SelectionChangeCommitted
        Call SaveRequireNodes(RequireNodesList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' The text is saved as it stands, and the preset refresh follows.
    ''' </summary>
    Private Sub StoreChgDschList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles StoreChgDschList.SelectionChangeCommitted
        Call SaveStoreChgDsch(StoreChgDschList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub
    ''' <summary>
    ''' This save takes only the item text, with no preset number or flag.
    ''' </summary>
    Private Sub CCCVDschList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CCCVDschList.SelectionChangeCommitted
        Call SaveCCCVDsch(CCCVDschList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the last list handler in the region. It saves the item text and then refreshes, like
    ''' most handlers here.
    ''' </summary>
    Private Sub EndDischargeList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles EndDischargeList.SelectionChangeCommitted
        Call SaveEndDischarge(EndDischargeList.SelectedItem.ToString())
        Call ChangePreset(PresetSelected, True)
    End Sub

#End Region ' Combo Changes

End Class
