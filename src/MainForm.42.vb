Imports FENVOVO.Constants
Imports FENVOVO.Utilities
Imports FENVOVO.Strings
Imports FENVOVO.Observer
Imports FENVOVO.SharedMethods

Imports System.IO.Ports


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets SelectionLength to 0 on the setting lists, example boxes and preset name and show
    ''' controls. This removes the text highlight in each one. It does not change the text, the
    ''' selected item or the stored settings. Only the highlight is affected, so this can be called
    ''' after loading or changing a preset without touching any value. A control added to the form
    ''' keeps its highlight until a line for it is added here.
    ''' </summary>
    Public Sub ClearSelectedText()

        ' Setting SelectionLength leaves SelectionStart where it is. The caret stays put while the
        ' highlighted span shrinks to nothing.
        ChecksumList.SelectionLength = 0
        ' ShowValidatedList and every list after it are written one by one, with no loop and no
        ' condition. Each line stands alone, and no line depends on another having run first, so
        ' the lines can be reordered freely. A list with nothing highlighted simply keeps its
        ' zero-length selection.
        ShowValidatedList.SelectionLength = 0
        ' Every field named in this method must refer to a created control when the method runs. A
        ' field still set to Nothing would raise NullReferenceException at its line. The method
        ' has no Try block, so that exception would skip every later line, and the controls
        ' further down would keep their highlight.
        FrequencyList.SelectionLength = 0
        Inc5mAList.SelectionLength = 0
        TrickleCurrentList.SelectionLength = 0
        ' Zero is the only value this method writes. SelectionLength rejects a negative value with
        ' ArgumentOutOfRangeException, so any other value used here would have to stay at zero or
        ' above.
        VGain2PList.SelectionLength = 0
        CreatedONList.SelectionLength = 0
        VersionList.SelectionLength = 0
        RequireNodesList.SelectionLength = 0
        StoreChgDschList.SelectionLength = 0
        ' Lists with related names, such as CCCVDschList here and StoreChgDschList just above, are
        ' not grouped or tied together in any way. Each one is cleared by its own line, and
        ' leaving one out affects only that control.
        CCCVDschList.SelectionLength = 0
        EndDischargeList.SelectionLength = 0
        CoolDownList.SelectionLength = 0
        DischargeModeList.SelectionLength = 0
        ' DischargeProfileList ends the first run of single settings. The numbered screen lists
        ' follow, and after them the settings continue singly from PackCapacityList.
        DischargeProfileList.SelectionLength = 0
        ' The screen lists run Screen0 to Screen11, twelve in all, and each needs its own line
        ' here.
        Screen0List.SelectionLength = 0
        ' Screen1List through Screen11List follow Screen0List in index order. Nothing in the
        ' method counts them, so a skipped index would leave just that one screen list highlighted
        ' while its neighbours are cleared.
        Screen1List.SelectionLength = 0
        Screen2List.SelectionLength = 0
        Screen3List.SelectionLength = 0
        Screen4List.SelectionLength = 0
        Screen5List.SelectionLength = 0
        ' Screen5List, like every screen list, is cleared by name. The fields are not reached
        ' through an array or a loop, so the 0 to 11 numbering is a naming pattern only.
        Screen6List.SelectionLength = 0
        Screen7List.SelectionLength = 0
        Screen8List.SelectionLength = 0
        Screen9List.SelectionLength = 0
        Screen10List.SelectionLength = 0
        ' Screen11List ends the screen block. Its matching box, Screen11Example, is cleared much
        ' further down with the other example boxes. A screen list and its example box are
        ' therefore never on adjacent lines in this method.
        Screen11List.SelectionLength = 0
        ' From PackCapacityList onward the settings are again listed one control per line. A
        ' setting list added to the form needs its own line somewhere in this run, and where it
        ' goes makes no difference.
        PackCapacityList.SelectionLength = 0
        UseFuelList.SelectionLength = 0
        CustomFuelList.SelectionLength = 0
        CellOverVoltageList.SelectionLength = 0
        ZeroChargeList.SelectionLength = 0
        CellsList.SelectionLength = 0
        StartPacksList.SelectionLength = 0
        LockPresetList.SelectionLength = 0
        ' ChemistryList is cleared like any other list, with no special case. Its highlight is
        ' removed whatever chemistry is shown, and the shown choice itself stays as it was.
        ChemistryList.SelectionLength = 0
        OptimizationList.SelectionLength = 0
        MaxAutoChgRateList.SelectionLength = 0
        ChargeAmpsList.SelectionLength = 0
        ChargeVoltsList.SelectionLength = 0
        Add8mVList.SelectionLength = 0
        ColdWeatherVoltsList.SelectionLength = 0
        ColdWeatherTempList.SelectionLength = 0
        LowVoltRestoreList.SelectionLength = 0
        LowVoltTimeList.SelectionLength = 0
        ' LowVoltRestoreList and LowVoltRestoreAList are separate controls, each cleared by its
        ' own line. Removing either line would leave only that list highlighted.
        LowVoltRestoreAList.SelectionLength = 0
        TrickleOnlyList.SelectionLength = 0
        AutoTrickleList.SelectionLength = 0
        FastAvgChgList.SelectionLength = 0
        FastAvgDschList.SelectionLength = 0
        TrickleTimeoutList.SelectionLength = 0
        DischargeAmpsList.SelectionLength = 0
        DischargeVoltsList.SelectionLength = 0
        CyclesList.SelectionLength = 0
        DschTimeOutList.SelectionLength = 0
        BeepAtList.SelectionLength = 0
        AutoAmpsModeList.SelectionLength = 0
        StartAutoAmpsList.SelectionLength = 0
        ' MaxAutoAmpsList closes the auto-amps group. The fuel table lists come next.
        MaxAutoAmpsList.SelectionLength = 0
        ' The fuel table lists step by 10, from 0 to 100, which gives eleven entries, each cleared
        ' one by one.
        FuelTable0List.SelectionLength = 0
        ' The fuel table names carry the step value, not a running index. For example,
        ' FuelTable10List is the second entry and FuelTable100List is the eleventh. A new step
        ' value would need its own named field and its own line here.
        FuelTable10List.SelectionLength = 0
        FuelTable20List.SelectionLength = 0
        FuelTable30List.SelectionLength = 0
        FuelTable40List.SelectionLength = 0
        FuelTable50List.SelectionLength = 0
        ' FuelTable50List is the sixth of the eleven fuel table lists, counting 0, 10, 20, 30, 40
        ' and 50.
        FuelTable60List.SelectionLength = 0
        FuelTable70List.SelectionLength = 0
        FuelTable80List.SelectionLength = 0
        FuelTable90List.SelectionLength = 0
        ' FuelTable100List is the last fuel table entry. NiCdDetectionList starts the remaining
        ' settings, which run down to MaxAmpsList.
        FuelTable100List.SelectionLength = 0
        NiCdDetectionList.SelectionLength = 0
        ErrorAmpsChangeList.SelectionLength = 0
        ChgOffsetList.SelectionLength = 0
        UnbalCellLimitList.SelectionLength = 0
        UnbalAutoCellLimitList.SelectionLength = 0
        ' VerifyCellsMinutesList is cleared with the other cell and balance settings that follow.
        ' None of these lines reads a value, so the minutes shown stay as they are.
        VerifyCellsMinutesList.SelectionLength = 0
        StopCellsChangeList.SelectionLength = 0
        AutoDetectMaxVList.SelectionLength = 0
        CellDetectMaxVList.SelectionLength = 0
        AutoDetectMaxVList.SelectionLength = 0
        CellDetectMinVList.SelectionLength = 0
        ' BalanceModeList begins the balance settings. The Bal-prefixed lists below are cleared
        ' one by one in the same way.
        BalanceModeList.SelectionLength = 0
        SafetyChgMaxList.SelectionLength = 0
        SafetyChgDiffList.SelectionLength = 0
        SafetyChgAmpsList.SelectionLength = 0
        SafetyChgStopList.SelectionLength = 0
        BalanceSpeed16xList.SelectionLength = 0
        BalanceStartVoltsList.SelectionLength = 0
        ' BalSetPointList, BalChargeList and BalDischargeList are distinct fields. Each clears
        ' only its own highlight.
        BalSetPointList.SelectionLength = 0
        BalChargeList.SelectionLength = 0
        BalDischargeList.SelectionLength = 0
        BalDeadBandList.SelectionLength = 0
        BalAmpsLimitList.SelectionLength = 0
        BalanceCSETList.SelectionLength = 0
        RequireBalanceDoneList.SelectionLength = 0
        ' ReduceFallbackList appears here, and FallbackVoltsList appears a few lines down. The two
        ' are unrelated in this method and are simply cleared one after the other.
        ReduceFallbackList.SelectionLength = 0
        RequireChgVoltsList.SelectionLength = 0
        CVBadPackList.SelectionLength = 0
        CVTimeoutList.SelectionLength = 0
        CVTerminationList.SelectionLength = 0
        ManualTermList.SelectionLength = 0
        PeakDetSkipMinList.SelectionLength = 0
        ' FallbackVoltsList is cleared before PowerModeList and TermModeList. This order carries
        ' no meaning, because no line reads what another has set.
        FallbackVoltsList.SelectionLength = 0
        PowerModeList.SelectionLength = 0
        TermModeList.SelectionLength = 0
        ChgTimeOutList.SelectionLength = 0
        ' MaxAmpsList is the last setting list. The example boxes come next, and the preset name
        ' and show pairs follow after them.
        MaxAmpsList.SelectionLength = 0
        ' The example boxes are cleared along with the lists. This way a highlight does not linger
        ' next to a list whose highlight was just removed.
        Screen0Example.SelectionLength = 0
        ' Screen1Example through Screen11Example use the same 0 to 11 numbering as the screen
        ' lists. Example box N pairs with ScreenNList by number, giving twelve lists and twelve
        ' example boxes, one for one.
        Screen1Example.SelectionLength = 0
        Screen2Example.SelectionLength = 0
        Screen3Example.SelectionLength = 0
        Screen4Example.SelectionLength = 0
        Screen5Example.SelectionLength = 0
        ' Screen5Example is cleared by name, like the other example boxes. The boxes are reached
        ' directly, not by walking a container of controls.
        Screen6Example.SelectionLength = 0
        Screen7Example.SelectionLength = 0
        Screen8Example.SelectionLength = 0
        Screen9Example.SelectionLength = 0
        Screen10Example.SelectionLength = 0
        ' Screen11Example is the last example box. The preset pairs start on the next line.
        Screen11Example.SelectionLength = 0
        ' Presets are cleared in pairs, first the name box and then the show list for the same
        ' preset. Numbered presets run from 1 to 25.
        Preset1NameL1.SelectionLength = 0
        ' Preset1ShowList is the same control whose SelectionChangeCommitted handler appears later
        ' in this class. Clearing its highlight leaves its chosen item in place, so this line does
        ' not start that handler's save and reload.
        Preset1ShowList.SelectionLength = 0
        ' For each numbered preset k, the name box on one line is followed by the show list on the
        ' next. For example, presets 1 to 25 give 25 pairs, which makes 50 lines from
        ' Preset1NameL1 to Preset25ShowList.
        Preset2NameL1.SelectionLength = 0
        Preset2ShowList.SelectionLength = 0
        Preset3NameL1.SelectionLength = 0
        Preset3ShowList.SelectionLength = 0
        Preset4NameL1.SelectionLength = 0
        Preset4ShowList.SelectionLength = 0
        Preset5NameL1.SelectionLength = 0
        Preset5ShowList.SelectionLength = 0
        Preset6NameL1.SelectionLength = 0
        Preset6ShowList.SelectionLength = 0
        Preset7NameL1.SelectionLength = 0
        Preset7ShowList.SelectionLength = 0
        Preset8NameL1.SelectionLength = 0
        Preset8ShowList.SelectionLength = 0
        Preset9NameL1.SelectionLength = 0
        Preset9ShowList.SelectionLength = 0
        Preset10NameL1.SelectionLength = 0
        Preset10ShowList.SelectionLength = 0
        Preset11NameL1.SelectionLength = 0
        Preset11ShowList.SelectionLength = 0
        Preset12NameL1.SelectionLength = 0
        Preset12ShowList.SelectionLength = 0
        Preset13NameL1.SelectionLength = 0
        ' Preset13ShowList is the show list in the thirteenth pair. It sits directly after
        ' Preset13NameL1, following the name-then-show order.
        Preset13ShowList.SelectionLength = 0
        Preset14NameL1.SelectionLength = 0
        Preset14ShowList.SelectionLength = 0
        Preset15NameL1.SelectionLength = 0
        Preset15ShowList.SelectionLength = 0
        Preset16NameL1.SelectionLength = 0
        Preset16ShowList.SelectionLength = 0
        Preset17NameL1.SelectionLength = 0
        Preset17ShowList.SelectionLength = 0
        Preset18NameL1.SelectionLength = 0
        Preset18ShowList.SelectionLength = 0
        Preset19NameL1.SelectionLength = 0
        Preset19ShowList.SelectionLength = 0
        Preset20NameL1.SelectionLength = 0
        Preset20ShowList.SelectionLength = 0
        Preset21NameL1.SelectionLength = 0
        Preset21ShowList.SelectionLength = 0
        Preset22NameL1.SelectionLength = 0
        Preset22ShowList.SelectionLength = 0
        Preset23NameL1.SelectionLength = 0
        Preset23ShowList.SelectionLength = 0
        Preset24NameL1.SelectionLength = 0
        Preset24ShowList.SelectionLength = 0
        Preset25NameL1.SelectionLength = 0
        ' Preset25ShowList closes the numbered block. The T-numbered controls that follow are
        ' separate fields, so PresetT1NameL1 is a different control from Preset1NameL1.
        Preset25ShowList.SelectionLength = 0
        ' The T-numbered presets follow the same name-then-show pairing and run from T1 to T50.
        PresetT1NameL1.SelectionLength = 0
        ' PresetT1ShowList has its own SelectionChangeCommitted handler further down. Like the
        ' numbered show lists, clearing its highlight here does not run that handler.
        PresetT1ShowList.SelectionLength = 0
        PresetT2NameL1.SelectionLength = 0
        PresetT2ShowList.SelectionLength = 0
        PresetT3NameL1.SelectionLength = 0
        PresetT3ShowList.SelectionLength = 0
        PresetT4NameL1.SelectionLength = 0
        PresetT4ShowList.SelectionLength = 0
        PresetT5NameL1.SelectionLength = 0
        PresetT5ShowList.SelectionLength = 0
        PresetT6NameL1.SelectionLength = 0
        PresetT6ShowList.SelectionLength = 0
        PresetT7NameL1.SelectionLength = 0
        PresetT7ShowList.SelectionLength = 0
        PresetT8NameL1.SelectionLength = 0
        PresetT8ShowList.SelectionLength = 0
        PresetT9NameL1.SelectionLength = 0
        PresetT9ShowList.SelectionLength = 0
        PresetT10NameL1.SelectionLength = 0
        PresetT10ShowList.SelectionLength = 0
        PresetT11NameL1.SelectionLength = 0
        PresetT11ShowList.SelectionLength = 0
        PresetT12NameL1.SelectionLength = 0
        PresetT12ShowList.SelectionLength = 0
        PresetT13NameL1.SelectionLength = 0
        PresetT13ShowList.SelectionLength = 0
        PresetT14NameL1.SelectionLength = 0
        PresetT14ShowList.SelectionLength = 0
        PresetT15NameL1.SelectionLength = 0
        PresetT15ShowList.SelectionLength = 0
        PresetT16NameL1.SelectionLength = 0
        PresetT16ShowList.SelectionLength = 0
        PresetT17NameL1.SelectionLength = 0
        PresetT17ShowList.SelectionLength = 0
        PresetT18NameL1.SelectionLength = 0
        PresetT18ShowList.SelectionLength = 0
        PresetT19NameL1.SelectionLength = 0
        PresetT19ShowList.SelectionLength = 0
        PresetT20NameL1.SelectionLength = 0
        PresetT20ShowList.SelectionLength = 0
        PresetT21NameL1.SelectionLength = 0
        PresetT21ShowList.SelectionLength = 0
        PresetT22NameL1.SelectionLength = 0
        PresetT22ShowList.SelectionLength = 0
        PresetT23NameL1.SelectionLength = 0
        PresetT23ShowList.SelectionLength = 0
        PresetT24NameL1.SelectionLength = 0
        PresetT24ShowList.SelectionLength = 0
        PresetT25NameL1.SelectionLength = 0
        ' PresetT25ShowList marks the midpoint of the T block. The T block has 50 pairs, twice the
        ' 25 numbered pairs, so it spans 100 lines.
        PresetT25ShowList.SelectionLength = 0
        PresetT26NameL1.SelectionLength = 0
        PresetT26ShowList.SelectionLength = 0
        PresetT27NameL1.SelectionLength = 0
        PresetT27ShowList.SelectionLength = 0
        PresetT28NameL1.SelectionLength = 0
        PresetT28ShowList.SelectionLength = 0
        PresetT29NameL1.SelectionLength = 0
        PresetT29ShowList.SelectionLength = 0
        PresetT30NameL1.SelectionLength = 0
        PresetT30ShowList.SelectionLength = 0
        PresetT31NameL1.SelectionLength = 0
        PresetT31ShowList.SelectionLength = 0
        PresetT32NameL1.SelectionLength = 0
        PresetT32ShowList.SelectionLength = 0
        PresetT33NameL1.SelectionLength = 0
        PresetT33ShowList.SelectionLength = 0
        PresetT34NameL1.SelectionLength = 0
        PresetT34ShowList.SelectionLength = 0
        PresetT35NameL1.SelectionLength = 0
        PresetT35ShowList.SelectionLength = 0
        PresetT36NameL1.SelectionLength = 0
        PresetT36ShowList.SelectionLength = 0
        PresetT37NameL1.SelectionLength = 0
        PresetT37ShowList.SelectionLength = 0
        PresetT38NameL1.SelectionLength = 0
        PresetT38ShowList.SelectionLength = 0
        PresetT39NameL1.SelectionLength = 0
        PresetT39ShowList.SelectionLength = 0
        PresetT40NameL1.SelectionLength = 0
        PresetT40ShowList.SelectionLength = 0
        PresetT41NameL1.SelectionLength = 0
        PresetT41ShowList.SelectionLength = 0
        PresetT42NameL1.SelectionLength = 0
        PresetT42ShowList.SelectionLength = 0
        PresetT43NameL1.SelectionLength = 0
        PresetT43ShowList.SelectionLength = 0
        PresetT44NameL1.SelectionLength = 0
        PresetT44ShowList.SelectionLength = 0
        PresetT45NameL1.SelectionLength = 0
        PresetT45ShowList.SelectionLength = 0
        PresetT46NameL1.SelectionLength = 0
        PresetT46ShowList.SelectionLength = 0
        PresetT47NameL1.SelectionLength = 0
        PresetT47ShowList.SelectionLength = 0
        PresetT48NameL1.SelectionLength = 0
        PresetT48ShowList.SelectionLength = 0
        PresetT49NameL1.SelectionLength = 0
        PresetT49ShowList.SelectionLength = 0
        PresetT50NameL1.SelectionLength = 0
        ' PresetT50ShowList is the last control cleared. The method is a Sub and returns nothing,
        ' so a caller has no result to check.
        PresetT50ShowList.SelectionLength = 0

    End Sub


    ''' <summary>
    ''' Each ShowList handler saves and then reloads. They react to SelectionChangeCommitted, which
    ''' Windows Forms raises only when the user changes the choice, not when code sets SelectedItem
    ''' or SelectedIndex. So when ChangePreset writes values back into these lists, this handler
    ''' does not run again and cannot loop.
    ''' </summary>
    Private Sub Preset1ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset1ShowList.SelectionChangeCommitted
        ' The target is always PresetSelected, not the number in this list's name. Whichever
        ' ShowList raised the event, the value goes to the preset that is currently selected.
        ' SelectedItem must not be Nothing here, as it is after a user commit, because ToString is
        ' called on it directly.
        SavePresetShow(PresetSelected, Preset1ShowList.SelectedItem.ToString)
        ' This must run after the save. The reload reads the preset back into the form, so
        ' reversing the two calls would redisplay the value stored before the user's choice.
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Same save-then-reload order as Preset1ShowList, for the same reason. The value is saved to
    ''' PresetSelected, not to preset 2 by name.
    ''' </summary>
    Private Sub Preset2ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset2ShowList.SelectionChangeCommitted
        ' SelectedItem is read through the Preset2ShowList field, not through sender. A handler
        ' copied for a new list must change both its Handles clause and this field name. Otherwise
        ' it would save the item from a different list.
        SavePresetShow(PresetSelected, Preset2ShowList.SelectedItem.ToString)
        ' ChangePreset receives the same two arguments in every ShowList handler. Only the list
        ' whose item is read differs from one handler to the next.
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The sender and e parameters are not used. The Handles clause alone ties this method to
    ''' Preset3ShowList, through that WithEvents field.
    ''' </summary>
    Private Sub Preset3ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset3ShowList.SelectionChangeCommitted
        ' Worked trace: if PresetSelected holds 7 and the user commits an item in Preset3ShowList,
        ' SavePresetShow receives 7 and the item's text, and then ChangePreset receives 7 and
        ' True. The 3 in the list's name plays no part.
        SavePresetShow(PresetSelected, Preset3ShowList.SelectedItem.ToString)
        ' PresetSelected is read again for this call. The reload therefore uses whatever value
        ' PresetSelected holds once SavePresetShow has returned.
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset4ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset4ShowList.SelectionChangeCommitted
        ' The value saved is the item's text as produced by ToString, not its position in the
        ' list. For a string item, ToString returns the string itself.
        SavePresetShow(PresetSelected, Preset4ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset5ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset5ShowList.SelectionChangeCommitted
        ' The text is passed on as it is, with no trimming or validation in this handler. Any
        ' shaping of the stored value is left to SavePresetShow.
        SavePresetShow(PresetSelected, Preset5ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset6ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset6ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset6ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset7ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset7ShowList.SelectionChangeCommitted
        ' Both calls run one after the other inside this handler, and neither result is checked.
        ' If SavePresetShow throws, the reload on the next line is skipped.
        SavePresetShow(PresetSelected, Preset7ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset8ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset8ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset8ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset9ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset9ShowList.SelectionChangeCommitted
        ' The Handles clause binds through the WithEvents field Preset9ShowList. Renaming that
        ' control without updating this clause stops the code from compiling.
        SavePresetShow(PresetSelected, Preset9ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Same save-then-reload order. The target preset comes from PresetSelected.
    ''' </summary>
    Private Sub Preset10ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset10ShowList.SelectionChangeCommitted
        ' Each show list has its own handler, and no Handles clause lists more than one control. A
        ' new preset show list therefore needs its own method written in this shape.
        SavePresetShow(PresetSelected, Preset10ShowList.SelectedItem.ToString)
        ' True is passed as ChangePreset's second argument in every handler in this class,
        ' including the ChecksumList handler at the end.
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset11ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset11ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset11ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset12ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset12ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset12ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset13ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset13ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset13ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset14ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset14ShowList.SelectionChangeCommitted
        ' The saved item comes from Preset14ShowList itself, while the preset it is saved under
        ' comes from PresetSelected. The two are independent of each other.
        SavePresetShow(PresetSelected, Preset14ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset15ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset15ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset15ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset16ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset16ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset16ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset17ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset17ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset17ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset18ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset18ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset18ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset19ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset19ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset19ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset20ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset20ShowList.SelectionChangeCommitted
        ' Preset20ShowList is read by name, just as in the other handlers. This handler behaves
        ' the same as presets 1 through 19.
        SavePresetShow(PresetSelected, Preset20ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset21ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset21ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset21ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset22ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset22ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset22ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset23ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset23ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset23ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub Preset24ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset24ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, Preset24ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the last numbered preset list. It keeps the same order: save to PresetSelected
    ''' first, then reload.
    ''' </summary>
    Private Sub Preset25ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset25ShowList.SelectionChangeCommitted
        ' Preset25ShowList is the last numbered list with a handler. It matches the 25 numbered
        ' pairs cleared in ClearSelectedText.
        SavePresetShow(PresetSelected, Preset25ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' The T-numbered presets use the same save-then-reload pattern as presets 1 to 25. The target
    ''' is again PresetSelected rather than the T number in the list's name.
    ''' </summary>
    Private Sub PresetT1ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT1ShowList.SelectionChangeCommitted
        ' The T number gives no offset. PresetT1ShowList and Preset1ShowList both pass
        ' PresetSelected unchanged, so a commit in either one reaches the same preset.
        SavePresetShow(PresetSelected, PresetT1ShowList.SelectedItem.ToString)
        ' The reload order is the same as in the numbered handlers. Because SavePresetShow has
        ' already run, ChangePreset reads the newly saved value.
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT2ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT2ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT2ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT3ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT3ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT3ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT4ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT4ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT4ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT5ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT5ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT5ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT6ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT6ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT6ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT7ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT7ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT7ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT8ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT8ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT8ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT9ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT9ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT9ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' PresetT10ShowList reads its own SelectedItem. As with every show list, a commit with no item
    ''' chosen would reach ToString on Nothing.
    ''' </summary>
    Private Sub PresetT10ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT10ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT10ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT11ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT11ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT11ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT12ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT12ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT12ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT13ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT13ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT13ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT14ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT14ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT14ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT15ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT15ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT15ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT16ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT16ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT16ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT17ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT17ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT17ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT18ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT18ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT18ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT19ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT19ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT19ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT20ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT20ShowList.SelectionChangeCommitted
        ' The arguments are built exactly as in the other T handlers. Only the field read for
        ' SelectedItem changes from one handler to the next.
        SavePresetShow(PresetSelected, PresetT20ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT21ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT21ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT21ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT22ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT22ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT22ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT23ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT23ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT23ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT24ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT24ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT24ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT25ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT25ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT25ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT26ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT26ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT26ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT27ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT27ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT27ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT28ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT28ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT28ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT29ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT29ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT29ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' PresetT30ShowList follows the same two calls. Between them, the T handlers cover lists T1 to
    ''' T50 one for one, each bound by its own Handles clause.
    ''' </summary>
    Private Sub PresetT30ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT30ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT30ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT31ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT31ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT31ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT32ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT32ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT32ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT33ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT33ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT33ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT34ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT34ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT34ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT35ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT35ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT35ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT36ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT36ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT36ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT37ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT37ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT37ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT38ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT38ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT38ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT39ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT39ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT39ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT40ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT40ShowList.SelectionChangeCommitted
        ' Worked trace: with PresetSelected holding 12, a commit in PresetT40ShowList saves the
        ' item's text under 12 and then reloads preset 12.
        SavePresetShow(PresetSelected, PresetT40ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT41ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT41ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT41ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT42ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT42ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT42ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT43ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT43ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT43ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT44ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT44ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT44ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT45ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT45ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT45ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT46ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT46ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT46ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT47ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT47ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT47ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT48ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT48ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT48ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    Private Sub PresetT49ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT49ShowList.SelectionChangeCommitted
        SavePresetShow(PresetSelected, PresetT49ShowList.SelectedItem.ToString)
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' This is the last T-numbered list. It keeps the same order: save to PresetSelected first,
    ''' then reload.
    ''' </summary>
    Private Sub PresetT50ShowList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT50ShowList.SelectionChangeCommitted
        ' PresetT50ShowList ends the T handlers, matching the 50 T pairs cleared in
        ' ClearSelectedText.
        SavePresetShow(PresetSelected, PresetT50ShowList.SelectedItem.ToString)
        ' As in every show handler, the reload comes last, so the form ends up showing what the
        ' save just stored.
        ChangePreset(PresetSelected, True)
    End Sub

    ''' <summary>
    ''' Unlike the ShowList handlers, this one saves nothing itself. A committed change here only
    ''' reloads the selected preset, so whatever the reload reads decides what the form shows
    ''' afterwards.
    ''' </summary>
    Private Sub ChecksumList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChecksumList.SelectionChangeCommitted
        ' ChecksumList.SelectedItem is never read here, so the committed choice is passed to
        ' nothing in this handler. ChangePreset gets the same arguments the show handlers pass
        ' after their save.
        ChangePreset(PresetSelected, True)
    End Sub

End Class
