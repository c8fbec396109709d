' Preset editing for MainForm. Edited property lists are written into preset storage, and 16-bit
' rolling checksums are kept both per preset and per 256-word segment of PresetData. Each word of
' PresetData is stored as 16 Boolean bit columns. The code also packs and unpacks a 28-character
' preset name two characters per word, and builds the preset labels and the fixed-width "Set…"
' summary line. All of it shares PresetData, PresetTemp and PresetSelected, so after any word of a
' preset changes, its checksum has to be recomputed before ValidPresetChecksum will pass again.
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.IO.Ports
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Decimal
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Copies every editable preset property from its list control into the stored preset, one
    ''' dedicated Save routine per property, and reports how long the whole pass took.
    ''' </summary>
    Sub SavePresetDetails()

        ' The stopwatch times the whole save sequence; the result is logged once at the end.
        Dim Timer As New Stopwatch
        Timer.Start()

        ' Each property is saved only when its list is Enabled, so a disabled list never
        ' overwrites the value already held for that property. The list's Text is passed
        ' unchanged, so parsing and range handling are left to each Save routine.
        If OptimizationList.Enabled = True Then SaveOptimization(OptimizationList.Text)
        If PowerModeList.Enabled = True Then SavePowerMode(PowerModeList.Text, False)
        If ChargeAmpsList.Enabled = True Then SaveChargeAmps(ChargeAmpsList.Text)
        If FrequencyList.Enabled = True Then SaveFrequency(FrequencyList.Text)
        If Inc5mAList.Enabled = True Then SaveInc5mA(Inc5mAList.Text)
        If BalanceModeList.Enabled = True Then SaveBalanceMode(BalanceModeList.Text, False)
        If LockPresetList.Enabled = True Then SaveLockPreset(LockPresetList.Text)
        If CyclesList.Enabled = True Then SaveCycles(CyclesList.Text, False)
        If ChargeVoltsList.Enabled = True Then SaveChargeVolts(ChargeVoltsList.Text)
        If Add8mVList.Enabled = True Then SaveAdd8mV(Add8mVList.Text)
        If MaxAutoChgRateList.Enabled = True Then SaveMaxAutoChgRate(MaxAutoChgRateList.Text)
        If DischargeVoltsList.Enabled = True Then SaveDischargeVolts(DischargeVoltsList.Text, False)
        If PackCapacityList.Enabled = True Then SavePackCapacity(PackCapacityList.Text)
        If CellsList.Enabled = True Then SaveCells(CellsList.Text)
        ' Start packs, created-on, version and the screen-hide entries also receive
        ' PresetSelected, so those savers are told explicitly which preset to write.
        If StartPacksList.Enabled = True Then SaveStartPacks(StartPacksList.Text, PresetSelected)
        If TermModeList.Enabled = True Then SaveTermMode(TermModeList.Text)
        If SafetyChgMaxList.Enabled = True Then SaveSafetyChgMax(SafetyChgMaxList.Text, False)
        If SafetyChgDiffList.Enabled = True Then SaveSafetyChgDiff(SafetyChgDiffList.Text, False)
        If DischargeAmpsList.Enabled = True Then SaveDischargeAmps(DischargeAmpsList.Text, False)
        If CVTerminationList.Enabled = True Then SaveCVTermination(CVTerminationList.Text)
        If ManualTermList.Enabled = True Then SaveManualTerm(ManualTermList.Text)
        If BalanceSpeed16xList.Enabled = True Then SaveBalanceSpeed16x(BalanceSpeed16xList.Text)
        If BalanceStartVoltsList.Enabled = True Then SaveBalanceStartVolts(BalanceStartVoltsList.Text)
        If BalAmpsLimitList.Enabled = True Then SaveBalAmpsLimit(BalAmpsLimitList.Text)
        If BalSetPointList.Enabled = True Then SaveBalSetPoint(BalSetPointList.Text)
        If MaxAmpsList.Enabled = True Then SaveMaxAmps(MaxAmpsList.Text)
        If ChgTimeOutList.Enabled = True Then SaveChgTimeOut(ChgTimeOutList.Text)
        If CellDetectMaxVList.Enabled = True Then SaveCellDetectMaxV(CellDetectMaxVList.Text)
        If AutoDetectMaxVList.Enabled = True Then SaveAutoDetectMaxV(AutoDetectMaxVList.Text)
        If CellDetectMinVList.Enabled = True Then SaveCellDetectMinV(CellDetectMinVList.Text)
        If PeakDetSkipMinList.Enabled = True Then SavePeakDetSkipMin(PeakDetSkipMinList.Text)
        If FallbackVoltsList.Enabled = True Then SaveFallbackVolts(FallbackVoltsList.Text)
        If TrickleCurrentList.Enabled = True Then SaveTrickleCurrent(TrickleCurrentList.Text)
        If UnbalCellLimitList.Enabled = True Then SaveUnbalCellLimit(UnbalCellLimitList.Text)
        If UnbalAutoCellLimitList.Enabled = True Then SaveUnbalAutoCellLimit(UnbalAutoCellLimitList.Text)
        If BeepAtList.Enabled = True Then SaveBeepAt(BeepAtList.Text)
        If CellOverVoltageList.Enabled = True Then SaveCellOverVoltage(CellOverVoltageList.Text)
        If LowVoltRestoreList.Enabled = True Then SaveLowVoltRestore(LowVoltRestoreList.Text, False)
        If DischargeModeList.Enabled = True Then SaveDischargeMode(DischargeModeList.Text)
        If DischargeProfileList.Enabled = True Then SaveDischargeProfile(DischargeProfileList.Text)
        If CreatedONList.Enabled = True Then SaveCreatedON(CreatedONList.Text, PresetSelected)
        If VersionList.Enabled = True Then SaveVersion(VersionList.Text, PresetSelected, False)
        If AutoAmpsModeList.Enabled = True Then SaveAutoAmpsMode(AutoAmpsModeList.Text)
        If ZeroChargeList.Enabled = True Then SaveZeroCharge(ZeroChargeList.Text)
        If BalanceCSETList.Enabled = True Then SaveBalanceCSET(BalanceCSETList.Text)
        If MaxAutoAmpsList.Enabled = True Then SaveMaxAutoAmps(MaxAutoAmpsList.Text, False)
        If StartAutoAmpsList.Enabled = True Then SaveStartAutoAmps(StartAutoAmpsList.Text, False)
        If RequireNodesList.Enabled = True Then SaveRequireNodes(RequireNodesList.Text)
        If StoreChgDschList.Enabled = True Then SaveStoreChgDsch(StoreChgDschList.Text)
        If CCCVDschList.Enabled = True Then SaveCCCVDsch(CCCVDschList.Text)
        If EndDischargeList.Enabled = True Then SaveEndDischarge(EndDischargeList.Text)
        If CoolDownList.Enabled = True Then SaveCoolDown(CoolDownList.Text)
        If NiCdDetectionList.Enabled = True Then SaveNiCdDetection(NiCdDetectionList.Text)
        If ErrorAmpsChangeList.Enabled = True Then SaveErrorAmpsChange(ErrorAmpsChangeList.Text)
        If DschTimeOutList.Enabled = True Then SaveDschTimeOut(DschTimeOutList.Text)
        ' The twelve screen-hide lists share one saver; the third argument, 0 to 11, tells it
        ' which LCD screen entry the text belongs to.
        If Screen0HideList.Enabled = True Then SaveScreenHide(Screen0HideList.Text, PresetSelected, 0)
        If Screen1HideList.Enabled = True Then SaveScreenHide(Screen1HideList.Text, PresetSelected, 1)
        If Screen2HideList.Enabled = True Then SaveScreenHide(Screen2HideList.Text, PresetSelected, 2)
        If Screen3HideList.Enabled = True Then SaveScreenHide(Screen3HideList.Text, PresetSelected, 3)
        If Screen4HideList.Enabled = True Then SaveScreenHide(Screen4HideList.Text, PresetSelected, 4)
        If Screen5HideList.Enabled = True Then SaveScreenHide(Screen5HideList.Text, PresetSelected, 5)
        If Screen6HideList.Enabled = True Then SaveScreenHide(Screen6HideList.Text, PresetSelected, 6)
        If Screen7HideList.Enabled = True Then SaveScreenHide(Screen7HideList.Text, PresetSelected, 7)
        If Screen8HideList.Enabled = True Then SaveScreenHide(Screen8HideList.Text, PresetSelected, 8)
        If Screen9HideList.Enabled = True Then SaveScreenHide(Screen9HideList.Text, PresetSelected, 9)
        If Screen10HideList.Enabled = True Then SaveScreenHide(Screen10HideList.Text, PresetSelected, 10)
        If Screen11HideList.Enabled = True Then SaveScreenHide(Screen11HideList.Text, PresetSelected, 11)
        ' The fuel-table lists share one saver, and the second argument selects which table row
        ' receives the text.
        If FuelTable0List.Enabled = True Then SaveFuelTable(FuelTable0List.Text, 0)
        If FuelTable10List.Enabled = True Then SaveFuelTable(FuelTable10List.Text, 10)
        If FuelTable20List.Enabled = True Then SaveFuelTable(FuelTable20List.Text, 20)
        If FuelTable30List.Enabled = True Then SaveFuelTable(FuelTable30List.Text, TrickleTimeout1Val)
        If FuelTable40List.Enabled = True Then SaveFuelTable(FuelTable40List.Text, 40)
        If FuelTable50List.Enabled = True Then SaveFuelTable(FuelTable50List.Text, 50)
        If FuelTable60List.Enabled = True Then SaveFuelTable(FuelTable60List.Text, TrickleTimeout2Val)
        If FuelTable70List.Enabled = True Then SaveFuelTable(FuelTable70List.Text, 70)
        If FuelTable80List.Enabled = True Then SaveFuelTable(FuelTable80List.Text, 80)
        If FuelTable90List.Enabled = True Then SaveFuelTable(FuelTable90List.Text, 90)
        If FuelTable100List.Enabled = True Then SaveFuelTable(FuelTable100List.Text, 100)
        If ChgOffsetList.Enabled = True Then SaveChgOffset(ChgOffsetList.Text)
        If BalChargeList.Enabled = True Then SaveBalCharge(BalChargeList.Text)
        If BalDischargeList.Enabled = True Then SaveBalDischarge(BalDischargeList.Text)
        If BalDeadBandList.Enabled = True Then SaveBalDeadBand(BalDeadBandList.Text)
        If VGain2PList.Enabled = True Then SaveVGain2P(VGain2PList.Text)
        If LowVoltTimeList.Enabled = True Then SaveLowVoltTime(LowVoltTimeList.Text, False)
        If LowVoltRestoreAList.Enabled = True Then SaveLowVoltRestoreA(LowVoltRestoreAList.Text, False)
        If SafetyChgAmpsList.Enabled = True Then SaveSafetyChgAmps(SafetyChgAmpsList.Text)
        If SafetyChgStopList.Enabled = True Then SaveSafetyChgStop(SafetyChgStopList.Text)
        If ChemistryList.Enabled = True Then SaveChemistry(ChemistryList.Text)
        If VerifyCellsMinutesList.Enabled = True Then SaveVerifyCellsMinutes(VerifyCellsMinutesList.Text)
        If RequireBalanceDoneList.Enabled = True Then SaveRequireBalanceDone(RequireBalanceDoneList.Text)
        If ReduceFallbackList.Enabled = True Then SaveReduceFallback(ReduceFallbackList.Text)
        If RequireChgVoltsList.Enabled = True Then SaveRequireChgVolts(RequireChgVoltsList.Text)
        If CVBadPackList.Enabled = True Then SaveCVBadPack(CVBadPackList.Text)
        If CVTimeoutList.Enabled = True Then SaveCVTimeout(CVTimeoutList.Text)
        If StopCellsChangeList.Enabled = True Then SaveStopCellsChange(StopCellsChangeList.Text)
        If TrickleTimeoutList.Enabled = True Then SaveTrickleTimeout(TrickleTimeoutList.Text, False)
        If TrickleOnlyList.Enabled = True Then SaveTrickleOnly(TrickleOnlyList.Text, False)
        If AutoTrickleList.Enabled = True Then SaveAutoTrickle(AutoTrickleList.Text, False)
        If FastAvgChgList.Enabled = True Then SaveFastAvgChg(FastAvgChgList.Text, False)
        If FastAvgDschList.Enabled = True Then SaveFastAvgDsch(FastAvgDschList.Text, False)
        If ColdWeatherTempList.Enabled = True Then SaveColdWeatherTemp(ColdWeatherTempList.Text, False)
        If ColdWeatherVoltsList.Enabled = True Then SaveColdWeatherVolts(ColdWeatherVoltsList.Text)
        If UseFuelList.Enabled = True Then SaveUseFuel(UseFuelList.Text)
        If CustomFuelList.Enabled = True Then SaveCustomFuel(CustomFuelList.Text)
        ' The elapsed time is logged with the preset number, e.g. "SavePresetDetails 3  42mS".
        Timer.Stop()
        WriteLogBox("SavePresetDetails " & PresetSelected.ToString & "  " & Timer.ElapsedMilliseconds.ToString() & "mS")


    End Sub
    ''' <summary>
    ''' True only when the checksum stored for PNum equals one freshly computed over the same words.
    ''' UseTemp picks PresetTemp instead of PresetData for the calculation, and it is passed the
    ''' same way to LoadChecksumVal.
    ''' </summary>
    Function ValidPresetChecksum(ByVal PNum As Int16, ByVal UseTemp As Boolean) As Boolean

        ValidPresetChecksum = False
        ValidPresetChecksum = LoadChecksumVal(PNum, UseTemp) = CalcPresetChecksum(PNum, UseTemp)

    End Function
    ''' <summary>
    ''' Rewrites the checksum word of each of the 15 segments of PresetData, 256 words per segment.
    ''' The sum covers the first 255 words of a segment and lands in its last word. For example,
    ''' segment 1 sums words 256..510 and stores the result in 511.
    ''' </summary>
    Sub SaveSegmentsChecksums()
        Dim PresetArray(16 - 1) As Boolean
        Dim i As Int16
        Dim Segments As Int16
        Dim sum As Integer
        Dim Start As Int16
        Dim Finish As Int16
        For Segments = 0 To 14
            ' The running sum of each segment is seeded with 200, a different seed from the 45
            ' used by CalcPresetChecksum, so the two kinds of checksum are not interchangeable.
            sum = 200
            Start = Segments * 256
            ' Finish is the second-to-last word of the segment, so the loop sums 255 words. For
            ' segment 14 that is words 3584 to 3838, which stays inside Int16 range.
            Finish = (Segments * 256) + 256 - 2
            For i = Start To Finish
                PresetArray(0) = PresetData(i, 0)
                PresetArray(1) = PresetData(i, 1)
                PresetArray(2) = PresetData(i, 2)
                PresetArray(3) = PresetData(i, 3)
                PresetArray(4) = PresetData(i, 4)
                PresetArray(5) = PresetData(i, 5)
                PresetArray(6) = PresetData(i, 6)
                PresetArray(7) = PresetData(i, 7)
                PresetArray(8) = PresetData(i, 8)
                PresetArray(9) = PresetData(i, 9)
                PresetArray(10) = PresetData(i, 10)
                PresetArray(11) = PresetData(i, 11)
                PresetArray(12) = PresetData(i, 12)
                PresetArray(13) = PresetData(i, 13)
                PresetArray(14) = PresetData(i, 14)
                PresetArray(15) = PresetData(i, 15)
                ' Each step adds the next 16-bit word, wraps the sum back into 0..65535, and then
                ' passes it through RollLeftC before the next word is added. Word order therefore
                ' changes the result, not just the word values.
                sum = sum + bintoint(PresetArray)
                ' A single subtraction is enough to wrap the sum as long as both operands are
                ' below 65536, because their total is then at most 131070.
                If sum > 65535 Then sum = sum - 65536
                PresetArray = Inttobin(sum)
                RollLeftC(PresetArray)
                sum = bintoint(PresetArray)
            Next
            ' After a VB For loop ends, i holds Finish + 1. The checksum is therefore written into
            ' the segment's last word (e.g. 255 for segment 0), without a separate index.
            PresetArray = Inttobin(sum)
            PresetData(i, 0) = PresetArray(0)
            PresetData(i, 1) = PresetArray(1)
            PresetData(i, 2) = PresetArray(2)
            PresetData(i, 3) = PresetArray(3)
            PresetData(i, 4) = PresetArray(4)
            PresetData(i, 5) = PresetArray(5)
            PresetData(i, 6) = PresetArray(6)
            PresetData(i, 7) = PresetArray(7)
            PresetData(i, 8) = PresetArray(8)
            PresetData(i, 9) = PresetArray(9)
            PresetData(i, 10) = PresetArray(10)
            PresetData(i, 11) = PresetArray(11)
            PresetData(i, 12) = PresetArray(12)
            PresetData(i, 13) = PresetArray(13)
            PresetData(i, 14) = PresetArray(14)
            PresetData(i, 15) = PresetArray(15)
        Next
    End Sub
    ''' <summary>
    ''' Computes the checksum of one preset by the same add, wrap and RollLeftC chain as the segment
    ''' checksums, but seeded with 45. The result is the final 16-bit value; nothing is stored here.
    ''' </summary>
    Function CalcPresetChecksum(ByVal PNum As Int16, ByVal UseTemp As Boolean) As Integer

        Dim PresetArray(16 - 1) As Boolean
        Dim i As Int16
        Dim sum As Integer
        Dim Start As Int16
        Dim Finish As Int16
        ' PStart gives the first word of the preset. The bound Start + 51 - 1 - 1 makes the loop
        ' cover 50 words; e.g. with Start 100 it sums words 100 to 149.
        Start = PStart(PNum)
        sum = 45
        Finish = Start + 51 - 1 - 1
        For i = Start To Finish
            ' UseTemp reads the working copy PresetTemp instead of PresetData. Both arrays are
            ' indexed by word and then bit 0..15.
            If UseTemp = True Then
                PresetArray(0) = PresetTemp(i, 0)
                PresetArray(1) = PresetTemp(i, 1)
                PresetArray(2) = PresetTemp(i, 2)
                PresetArray(3) = PresetTemp(i, 3)
                PresetArray(4) = PresetTemp(i, 4)
                PresetArray(5) = PresetTemp(i, 5)
                PresetArray(6) = PresetTemp(i, 6)
                PresetArray(7) = PresetTemp(i, 7)
                PresetArray(8) = PresetTemp(i, 8)
                PresetArray(9) = PresetTemp(i, 9)
                PresetArray(10) = PresetTemp(i, 10)
                PresetArray(11) = PresetTemp(i, 11)
                PresetArray(12) = PresetTemp(i, 12)
                PresetArray(13) = PresetTemp(i, 13)
                PresetArray(14) = PresetTemp(i, 14)
                PresetArray(15) = PresetTemp(i, 15)
            Else
                PresetArray(0) = PresetData(i, 0)
                PresetArray(1) = PresetData(i, 1)
                PresetArray(2) = PresetData(i, 2)
                PresetArray(3) = PresetData(i, 3)
                PresetArray(4) = PresetData(i, 4)
                PresetArray(5) = PresetData(i, 5)
                PresetArray(6) = PresetData(i, 6)
                PresetArray(7) = PresetData(i, 7)
                PresetArray(8) = PresetData(i, 8)
                PresetArray(9) = PresetData(i, 9)
                PresetArray(10) = PresetData(i, 10)
                PresetArray(11) = PresetData(i, 11)
                PresetArray(12) = PresetData(i, 12)
                PresetArray(13) = PresetData(i, 13)
                PresetArray(14) = PresetData(i, 14)
                PresetArray(15) = PresetData(i, 15)
            End If
            ' The same add, wrap and roll sequence as SaveSegmentsChecksums. Any change to it here
            ' must be mirrored wherever stored checksums are produced, or ValidPresetChecksum will
            ' fail.
            sum = sum + bintoint(PresetArray)
            If sum > 65535 Then sum = sum - 65536
            PresetArray = Inttobin(sum)
            RollLeftC(PresetArray)
            sum = bintoint(PresetArray)
        Next
        CalcPresetChecksum = sum

    End Function
    ''' <summary>
    ''' Short label for a preset number. Numbers above 25 are library presets counted from 1, so 27
    ''' gives "Libry 2" and 25 gives "25".
    ''' </summary>
    Function PresetNumText(ByVal PNum As Int16) As String
        If PNum > 25 Then
            PresetNumText = "Libry " & Format(PNum - 25, "0")
        Else
            PresetNumText = Format(PNum, "0")
        End If


    End Function
    ''' <summary>
    ''' Long form of the same label: 27 gives "Library Preset 2" and 3 gives "Preset 3".
    ''' ShowPresetNumber uses it for menu and group captions.
    ''' </summary>
    Function PresetNumText2(ByVal PNum As Int16) As String
        If PNum > 25 Then
            PresetNumText2 = "Library Preset " & Format(PNum - 25, "0")
        Else
            PresetNumText2 = "Preset " & Format(PNum, "0")
        End If
    End Function
    ''' <summary>
    ''' Refreshes every caption that names the current preset, resyncs the web submit window, and
    ''' sets which file-open menu items are allowed for the selected preset.
    ''' </summary>
    Sub ShowPresetNumber()
        Dim PNumText As String
        PNumText = PresetNumText2(PresetSelected)
        FileOpenPreset.Text = "Open &File to " & PNumText & "..."
        FileOpenGraphPreset.Text = "Open &Graph to " & PNumText & "..."
        EditCopy.Text = "&Copy " & PNumText
        EditCut.Text = "C&ut " & PNumText
        LibraryFileOpenPreset.Text = "Open &File to " & PNumText
        FileSavePreset.Text = "Sav&e " & PNumText & " to File..."
        WebEditWin.CopyPresetBut.Text = "Copy to " & PNumText
        FileImportFuelTable.Text = "&Import Fuel Table to " & PNumText

        ' The submit window is refreshed only while it is visible and showing a different preset
        ' number than PresetSelected, so reselecting the same preset does no copy.
        If WebSubmitWin.Visible = True Then
            If WebSubmitWin.PresetNum <> PresetSelected Then
                WebSubmitCopyPreset(False)
                WebSubmitWin.Refresh()
                AppendStatus("Done")
            End If
        End If

        Dim AutoBackupPref As Boolean
        AutoBackupPref = True
        ' Because the selector is True, the first Case whose expression is True wins. All three
        ' open items are enabled for any preset only when AdvancedProperties is checked and
        ' ShowDeveloper holds. Every other combination limits them to presets 25 and below, which
        ' excludes library presets.
        Select Case AutoBackupPref
            Case AdvancedProperties.Checked And ShowDeveloper
                FileOpenPreset.Enabled = True
                FileOpenGraphPreset.Enabled = True
                LibraryFileOpenPreset.Enabled = True

            ' This case and the Case True fallback apply the same rule, so both paths behave
            ' identically.
            Case AdvancedProperties.Checked And Not ShowDeveloper
                FileOpenPreset.Enabled = PresetSelected <= 25
                FileOpenGraphPreset.Enabled = PresetSelected <= 25
                LibraryFileOpenPreset.Enabled = PresetSelected <= 25
            Case True
                FileOpenPreset.Enabled = PresetSelected <= 25
                FileOpenGraphPreset.Enabled = PresetSelected <= 25
                LibraryFileOpenPreset.Enabled = PresetSelected <= 25

        End Select
        ' The group-box titles are prefixed with the long label, e.g. "Preset 3  Charging
        ' Properties".
        PresetGeneral.Text = PNumText & "  General Properties"
        PresetDetection.Text = PNumText & "  Cell Detection Properties"
        PresetCharge.Text = PNumText & "  Charging Properties"
        PresetBalance.Text = PNumText & "  Balancing Properties"
        PresetTermination.Text = PNumText & "  Charge Termination Properties"
        PresetDischarge.Text = PNumText & "  Discharging Properties"
        PresetScreens.Text = PNumText & "  LCD Screen List"
        PresetFuel.Text = PNumText & "  Fuel Table Properties"
        PresetSafety.Text = PNumText & "  Safety Properties"
        PresetProperties.Text = PNumText & "  Properties"
    End Sub
    ''' <summary>
    ''' Decodes the first name line of preset PNum from 14 words starting two words after
    ''' PStart(PNum). Each word yields two characters, so the result has 28 characters.
    ''' </summary>
    Function PresetNameL1Text(ByVal PNum As Int16) As String

        Dim PresetNameArray() As Boolean
        Dim i As Int16
        Dim Start As Int16
        PresetNameL1Text = ""
        ' The array has nine elements, but only 0 to 7 are refilled for each byte, so element 8
        ' stays False throughout.
        ReDim PresetNameArray(9 - 1)
        Start = 2 + PStart(PNum)
        ' Bits 0 to 7 of a word give the first character of the pair, and bits 8 to 15 give the
        ' second. SavePresetNameL1 writes them in the same order.
        For i = 1 To 14
            PresetNameArray(0) = PresetData(Start, 0)
            PresetNameArray(1) = PresetData(Start, 1)
            PresetNameArray(2) = PresetData(Start, 2)
            PresetNameArray(3) = PresetData(Start, 3)
            PresetNameArray(4) = PresetData(Start, 4)
            PresetNameArray(5) = PresetData(Start, 5)
            PresetNameArray(6) = PresetData(Start, 6)
            PresetNameArray(7) = PresetData(Start, 7)
            PresetNameL1Text = PresetNameL1Text & BytetoChr(bintoDec(PresetNameArray))
            PresetNameArray(0) = PresetData(Start, 8)
            PresetNameArray(1) = PresetData(Start, 9)
            PresetNameArray(2) = PresetData(Start, 10)
            PresetNameArray(3) = PresetData(Start, 11)
            PresetNameArray(4) = PresetData(Start, 12)
            PresetNameArray(5) = PresetData(Start, 13)
            PresetNameArray(6) = PresetData(Start, 14)
            PresetNameArray(7) = PresetData(Start, 15)
            PresetNameL1Text = PresetNameL1Text & BytetoChr(bintoDec(PresetNameArray))
            Start = Start + 1
        Next
        ' A name that trims to nothing is returned as an empty string rather than as padding.
        If Trim(PresetNameL1Text) = "" Then PresetNameL1Text = ""
    End Function
    ''' <summary>
    ''' Encodes a name into the same 14 words that PresetNameL1Text reads, then recomputes a
    ''' checksum. Str is ByRef, so the caller gets back the filtered, fixed-length (or emptied)
    ''' string.
    ''' </summary>
    Sub SavePresetNameL1(ByVal PNum As Int16, ByRef Str As String)
        ' The pending-keypress flag for this name line is cleared on every save.
        NameL1KeyPressed = False
        Dim PresetNameArray(9 - 1) As Boolean
        Dim i As Int16
        Dim Start As Int16
        Start = 2 + PStart(PNum)
        Dim Output As String
        Output = ""
        ' Every character is passed through ValidChr before it is stored. An empty input skips the
        ' loop and becomes 28 spaces, which then takes the blank branch below.
        For i = 1 To Len(Str)
            Output = Output & ValidChr(CChar(Mid(Str, i, 1)))
        Next
        Str = Output
        ' The name is forced to exactly 28 characters, e.g. "AB" gains 26 trailing spaces and a
        ' 30-character name loses its last two, so the 14 words below are always filled.
        If Len(Str) > 28 Then Str = Mid(Str, 1, 28)
        If Len(Str) < 28 Then Str = Str & Space(28 - Len(Str))

        ' A name that is all blanks is stored as 14 all-zero words, not as spaces, and Str comes
        ' back empty.
        If Trim(Str) = "" Then
            Str = ""
            For i = 0 To 13
                PresetData(Start, 0) = False
                PresetData(Start, 1) = False
                PresetData(Start, 2) = False
                PresetData(Start, 3) = False
                PresetData(Start, 4) = False
                PresetData(Start, 5) = False
                PresetData(Start, 6) = False
                PresetData(Start, 7) = False
                PresetData(Start, 8) = False
                PresetData(Start, 9) = False
                PresetData(Start, 10) = False
                PresetData(Start, 11) = False
                PresetData(Start, 12) = False
                PresetData(Start, 13) = False
                PresetData(Start, 14) = False
                PresetData(Start, 15) = False
                Start = Start + 1
            Next
        Else
            For i = 0 To 13
                ' Character 2i+1 goes into bits 0 to 7 of word i and character 2i+2 into bits 8 to
                ' 15. For example, characters 1 and 2 land in the first word and characters 27 and
                ' 28 in the fourteenth.
                PresetNameArray = Dectobin(Asc(Mid(Str, ((i * 2) + 1), 1)))
                PresetData(Start, 0) = PresetNameArray(0)
                PresetData(Start, 1) = PresetNameArray(1)
                PresetData(Start, 2) = PresetNameArray(2)
                PresetData(Start, 3) = PresetNameArray(3)
                PresetData(Start, 4) = PresetNameArray(4)
                PresetData(Start, 5) = PresetNameArray(5)
                PresetData(Start, 6) = PresetNameArray(6)
                PresetData(Start, 7) = PresetNameArray(7)
                PresetNameArray = Dectobin(Asc(Mid(Str, ((i * 2) + 2), 1)))
                PresetData(Start, 8) = PresetNameArray(0)
                PresetData(Start, 9) = PresetNameArray(1)
                PresetData(Start, 10) = PresetNameArray(2)
                PresetData(Start, 11) = PresetNameArray(3)
                PresetData(Start, 12) = PresetNameArray(4)
                PresetData(Start, 13) = PresetNameArray(5)
                PresetData(Start, 14) = PresetNameArray(6)
                PresetData(Start, 15) = PresetNameArray(7)
                Start = Start + 1
            Next
        End If
        ' The name words are part of the checksummed range, so the checksum of PresetSelected is
        ' recomputed from PresetData and stored straight after the write.
        SaveChecksum(PresetSelected, CalcPresetChecksum(PresetSelected, False))
    End Sub
    ''' <summary>
    ''' Builds the summary line for a stored preset: an 8-character "Set" field, a 5-character " BAL
    ''' " or blank field, then the cycles text. Select Case True takes the first matching case.
    ''' </summary>
    Function PresetNameL2AutoText(ByVal PNum As Int16) As String
        Dim Amps As Single
        Dim DischargeAmps As Single
        Dim TrickleOnly As Boolean
        PresetNameL2AutoText = ""
        Amps = LoadChargeAmpsVal(PNum)
        DischargeAmps = LoadDischargeAmpsVal(PNum)
        TrickleOnly = LoadTrickleOnlyVal(PNum) = 1

        ' An "Empty" chemistry yields an empty string before any other case is checked.
        Select Case True
            Case LoadChemistryText(PNum) = "Empty"
                PresetNameL2AutoText = ""
            ' Power mode 0 shows the placeholder "Set---mA" and the fixed "-Cy" in place of the
            ' cycles text.
            Case LoadPowerModeVal(PNum) = 0          ' -cAMPs-cycles
                PresetNameL2AutoText = PresetNameL2AutoText & "Set---mA"
                If LoadRequireNodesVal(PNum) = 1 Then
                    PresetNameL2AutoText = PresetNameL2AutoText & " BAL "
                Else
                    PresetNameL2AutoText = PresetNameL2AutoText & "     "
                End If
                PresetNameL2AutoText = PresetNameL2AutoText & "-Cy" 'No Cycles for Power Mode

            ' When an auto charge rate, a maximum auto rate and fuel use are all set, the rate is
            ' shown as a C multiple, e.g. 1.5 gives "SetA1.5C".
            Case LoadAutoChgRateVal(PNum) > 0 And LoadMaxAutoChgRateVal(PNum) > 0 And LoadUseFuelVal(PNum) = 1      '-- OPTIMIZED
                PresetNameL2AutoText = PresetNameL2AutoText & "SetA" & Format(LoadAutoChgRateVal(PNum), "0.0") & "C"
                If LoadRequireNodesVal(PNum) = 1 Then
                    PresetNameL2AutoText = PresetNameL2AutoText & " BAL "
                Else
                    PresetNameL2AutoText = PresetNameL2AutoText & "     "
                End If
                PresetNameL2AutoText = PresetNameL2AutoText & LoadCyclesText2(PNum)
            Case True

                ' Current is shown in mA below 1000, with two decimals in A below 10000, and with
                ' one decimal above that. For example, 500 gives "Set500mA", 2500 gives "Set2.50A"
                ' and 12000 gives "Set12.0A". Trickle-only presets show the trickle current in mA
                ' instead.
                Select Case True             'LED - CHARGEing in Progress Screen

                    Case TrickleOnly
                        PresetNameL2AutoText = PresetNameL2AutoText & "Set" & PAD(Format(LoadTrickleCurrentVal(PNum), "0"), 3) & "mA"
                    Case Amps < 1000
                        PresetNameL2AutoText = PresetNameL2AutoText & "Set" & PAD(Format(Amps, "0"), 3) & "mA"

                    Case Amps < 10000
                        PresetNameL2AutoText = PresetNameL2AutoText & "Set" & Format(Amps / 1000, "0.00") & "A"

                    Case Else
                        PresetNameL2AutoText = PresetNameL2AutoText & "Set" & Format(Amps / 1000, "0.0") & "A"

                End Select


                ' " BAL " and five spaces are the same width, so the cycles text always starts at
                ' the same column.
                If LoadRequireNodesVal(PNum) = 1 Then
                    PresetNameL2AutoText = PresetNameL2AutoText & " BAL "
                Else
                    PresetNameL2AutoText = PresetNameL2AutoText & "     "
                End If
                PresetNameL2AutoText = PresetNameL2AutoText & LoadCyclesText2(PNum)
        End Select
    End Function
    ''' <summary>
    ''' Same layout and case order as PresetNameL2AutoText, but the current and the optimized rate
    ''' come from ManualChgAmps(0) and ManualAutoAmps(0). All other fields are still loaded from the
    ''' stored preset PNum.
    ''' </summary>
    Function PresetNameL2AutoTextRAM(ByVal PNum As Int16) As String
        Dim Amps As Single
        Dim DischargeAmps As Single
        Dim TrickleOnly As Boolean
        PresetNameL2AutoTextRAM = ""
        ' The manual value is scaled by 1000 / 600 before the mA/A choice, e.g. 300 gives 500
        ' ("Set500mA") and 1200 gives 2000 ("Set2.00A").
        Amps = ManualChgAmps(0) * 1000 / 600

        DischargeAmps = LoadDischargeAmpsVal(PNum)
        TrickleOnly = LoadTrickleOnlyVal(PNum) = 1

        Select Case True
            Case LoadChemistryText(PNum) = "Empty"
                PresetNameL2AutoTextRAM = ""
            Case LoadPowerModeVal(PNum) = 0
                PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "Set---mA"
                If LoadRequireNodesVal(PNum) = 1 Then
                    PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & " BAL "
                Else
                    PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "     "
                End If
                PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "-Cy"

            ' The optimized case tests ManualAutoAmps(0) instead of the stored auto charge rate
            ' and prints that value as the C multiple.
            Case ManualAutoAmps(0) > 0 And LoadMaxAutoChgRateVal(PNum) > 0 And LoadUseFuelVal(PNum) = 1      '-- OPTIMIZED
                PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "SetA" & Format(ManualAutoAmps(0), "0.0") & "C"
                If LoadRequireNodesVal(PNum) = 1 Then
                    PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & " BAL "
                Else
                    PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "     "
                End If
                PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & LoadCyclesText2(PNum)
            Case True

                Select Case True             'LED - CHARGEing in Progress Screen
                    Case TrickleOnly
                        PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "Set" & PAD(Format(LoadTrickleCurrentVal(PNum), "0"), 3) & "mA"
                    Case Amps < 1000
                        PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "Set" & PAD(Format(Amps, "0"), 3) & "mA"

                    Case Amps < 10000
                        PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "Set" & Format(Amps / 1000, "0.00") & "A"
                    Case Else
                        PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "Set" & Format(Amps / 1000, "0.0") & "A"

                End Select

                If LoadRequireNodesVal(PNum) = 1 Then
                    PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & " BAL "
                Else
                    PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & "     "
                End If
                PresetNameL2AutoTextRAM = PresetNameL2AutoTextRAM & LoadCyclesText2(PNum)
        End Select


    End Function
End Class
