' Validates stored charger presets, either one preset or all numbers from 1 to 75, and reports
' every rule a preset breaks. Each non-empty preset is read through its Load...Val accessors. It
' first goes through global limits shared by all chemistries, then through exactly one chemistry
' block chosen by an If/ElseIf chain on the chemistry code and the RequireNodes setting. Failures
' go to ERR or ERR2 with a message and the list/label controls involved. The per-preset ERRCnt
' then decides whether the preset is saved as validated, and the error total drives ErrorBox, the
' TabErrors caption and the PresetErrors flag. Shared error state (ERRText, ERRLine, ERRControl,
' ERRPreset) is cleared at the start of each pass, so results from an earlier pass never mix with
' the new one.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Check for Preset Errors"
    ''' <summary>
    ''' When CheckAll is True, PNumStart is ignored and presets 1 to 75 are checked. Otherwise only
    ''' PNumStart is checked. Because PNumStart is ByVal, overwriting it below does not reach the
    ''' caller. Both arms of the CheckAll test set PNumEnd again, so its initial value of 75 never
    ''' decides the range on its own.
    ''' </summary>
    Sub CheckPresetErrors(ByVal PNumStart As Short, ByVal CheckAll As Boolean)
        Dim I As Short
        ' PresetCount adds up the ERRCnt of every failing preset, so it counts errors, not
        ' presets. Two failing presets with 3 and 2 errors give 5, and the tab caption then reads
        ' "5 Errors".
        Dim PresetCount As Short = 0
        Dim PNumEnd As Short = 75
        ' FirstTimeInPreset is set True before the chemistry chain and never changed afterwards.
        ' Each "FirstTimeInPreset = (condition)" test below therefore behaves exactly like testing
        ' the condition itself.
        Dim FirstTimeInPreset As Boolean
        Dim StopWatch As New Stopwatch
        ' cv keeps the charge voltage of the current branch, so later cell-detect limits can be
        ' derived from it. dv is reused in turn for low-volt restore, balance mode, dead band and
        ' a ratio.
        Dim cv As Single
        Dim dv As Single

        ' PresetErrors is raised before any work and cleared only in the zero-error case at the
        ' end. If anything throws partway through the pass, the flag stays True.
        PresetErrors = True
        StopWatch.Start()
        Dim Msg As String = ""
        ' Both arms fill Msg, so the timing line at the end of the method is written on every
        ' call, whether one preset or the whole range was checked.
        If CheckAll = True Then
            PNumStart = 1
            PNumEnd = 75
            Msg = "CheckPresetErrors ALL "
        Else
            PNumEnd = PNumStart
            Msg = "CheckPresetErrors " & PNumStart.ToString
        End If
        ' The previous pass's error text and the per-error control and preset arrays are wiped
        ' here. The loop writes indexes 0 to 1000, so both arrays need at least 1001 entries, or
        ' the loop throws IndexOutOfRangeException.
        ERRLine = 0
        ERRText = ""
        For I = 0 To 1000
            ERRControl(I) = Nothing
            ERRPreset(I) = 0
        Next
        ' EPNum is not declared in this method. It is passed to every helper and accessor, and
        ' after the loop finishes it holds PNumEnd + 1.
        For EPNum = PNumStart To PNumEnd
            ' ERRCnt is reset for each preset and is not written again in this method before it is
            ' tested after the chemistry chain. Any nonzero value therefore comes from the helpers
            ' called in between.
            ERRCnt = 0
            ' An empty preset is skipped completely: it gets no checks, no SaveVersion or
            ' SaveValidated call, and adds nothing to PresetCount.
            If PresetEmpty(EPNum) = False Then
                Call CheckSafetyFirst(EPNum)
                ' A chemistry value of 0 is reported here but does not stop the checks. Such a
                ' preset still runs through the chain, matches none of the coded chemistries, and
                ' is judged in the final Else by its RequireNodes value.
                If LoadChemistryVal(EPNum) = 0 Then ERR("is Empty", ChemistryList, ChemistryLabel)
                If PresetNameL1Text(EPNum) = "" Then ERR2("Preset Name has no text", Preset1NameL1)
                ' The preset's CreatedON value must be 3. Otherwise the message names the target
                ' stored in the preset alongside this form's Title.
                If LoadCreatedONVal(EPNum) <> 3 Then ERR2("This Preset is designed to run on the " & LoadCreatedONText(EPNum) & ", not the " & Title, CreatedONList)
#Region " Global Errors "
                ' These Singles are reused for unrelated values below. DischargeMode holds max
                ' amps, fallback volts, minutes and minimum cell-detect volts at different points,
                ' and StoreCD later holds the frequency index. Any new check that reads one of
                ' them must reload it first.
                Dim DischargeMode As Single
                Dim Cycles As Single
                Dim StoreCD As Single
                Dim CurrentV As Single


                DischargeMode = LoadDischargeModeVal(EPNum)
                Cycles = LoadCyclesVal(EPNum)
                ' Cycles must be none when TrickleOnly is set, when DischargeMode is 0 (next
                ' line), or when StoreCD is nonzero. Each test fires on its own, so DischargeMode
                ' 0, StoreCD 1, TrickleOnly 1 and Cycles 2 count three Cycles errors plus one for
                ' StoreChgDsch.
                If LoadTrickleOnlyVal(EPNum) <> 0 And Cycles <> 0 Then
                    ERR("should be set to none", CyclesList, CyclesLabel)
                End If
                If DischargeMode = 0 And Cycles <> 0 Then ERR("should be set to none", CyclesList, CyclesLabel)   'Adv Disch
                StoreCD = LoadStoreChgDschVal(EPNum)
                If DischargeMode = 0 And StoreCD <> 0 Then
                    ERR("should be set to no", StoreChgDschList, StoreChgDschLabel)
                End If
                If StoreCD <> 0 And Cycles <> 0 Then ERR("should be set to none", CyclesList, CyclesLabel)
                ' Screen indexes 2 and 5 are required only when OEMPassword is an empty string,
                ' while 7 and 8 are required in every case. All four failures point at
                ' Screen3HideList.
                If OEMPassword = "" And ScreensHaveMenu(EPNum, 2) = False Then     'Charging screen
                    ERR2("Screen   CHARGING  0S   is requried to be visible in the list", Screen3HideList)
                End If
                If OEMPassword = "" And ScreensHaveMenu(EPNum, 5) = False Then
                    ERR2("Screen CHEM  CHEM  CHEM is requried to be visible in the list", Screen3HideList)
                End If
                If ScreensHaveMenu(EPNum, 7) = False Then
                    ERR2("Screen CHEM----NAME---- is requried to be visible in the list", Screen3HideList)
                End If
                If ScreensHaveMenu(EPNum, 8) = False Then
                    ERR2("Screen Elapsed 00:00:00 is requried to be visible in the list", Screen3HideList)
                End If

                Call ScreenMenuTwice(EPNum)
                ' ChargeAmps is compared in milliamps here and at every other ChargeAmps check in
                ' this method, such as 10 for 10mA and 2000 for 2A. The limit 40010 is 40A plus
                ' 10mA of margin. MaxAutoAmps and MaxAmps on the next lines are compared in amps.
                CurrentV = LoadChargeAmpsVal(EPNum)
                If CurrentV > 40010.0 Then
                    ERR("should be <= 40A", ChargeAmpsList, ChargeAmpsLabel)
                End If
                CurrentV = LoadMaxAutoAmpsVal(EPNum)
                If CurrentV > 40.001 Then
                    ERR("should be <= 40A", MaxAutoAmpsList, MaxAutoAmpsLabel)
                End If
                ' From here to the frequency checks, DischargeMode holds MaxAmps, and every
                ' frequency and 5mA-increment rule below is keyed on it.
                DischargeMode = LoadMaxAmpsVal(EPNum)
                If DischargeMode > 40.01 Then
                    ERR("should be <= 40A", MaxAmpsList, MaxAmpsLabel)
                End If
                ' A max current below 1A requires the 5mA increment option to be 1. For example,
                ' MaxAmps 0.5 with Inc5mA 0 is flagged.
                If DischargeMode < 1.0 And LoadInc5mAVal(EPNum) <> 1 Then
                    ERR("should be set to yes", Inc5mAList, Inc5mALabel)
                End If

                ' StoreCD now holds the frequency index. According to the messages, 0 is 125 kHz,
                ' 1 is 62.5 kHz and 2 is 31.25 kHz. Above 20A the index must be 0 or 1, above 3A
                ' up to 10A it must be 1, and at 3A or less it must be 2. Between 10A and 20A no
                ' frequency is enforced, so MaxAmps 15 passes with any index.
                StoreCD = LoadFrequencyVal(EPNum)
                If DischargeMode > 20 And (StoreCD <> 0 And StoreCD <> 1) Then
                    ERR("should be set to 125 Khz or 62.5 Khz, because Max Current is > 20Amps", FrequencyList, FrequencyLabel)
                End If
                If DischargeMode <= 10 And DischargeMode > 3 And StoreCD <> 1 Then
                    ERR("should be set to 62.5 Khz, because Max Current is between 3 and 10Amps", FrequencyList, FrequencyLabel)
                End If
                If DischargeMode <= 3 And StoreCD <> 2 Then
                    ERR("should be set to 31.25 Khz, because Max Current is < 3 Amps", FrequencyList, FrequencyLabel)
                End If
                ' SafetyChgAmps and LowVoltRestoreA are compared in milliamps, with 0.1 of margin
                ' over the 500mA limit, so 500.05 passes and 500.2 fails.
                If LoadSafetyChgAmpsVal(EPNum) > 500.1 Then
                    ERR("should be <= 500mA", SafetyChgAmpsList, SafetyChgAmpsLabel)
                End If
                ' A LowVoltTime above 1 is rejected only when OEMPassword is an empty string.
                ' Several lithium branches below separately reject a value of 0 under the same
                ' condition.
                If OEMPassword = "" And LoadLowVoltTimeVal(EPNum) > 1 Then
                    ERR("should be <= 3 minutes", LowVoltTimeList, LowVoltTimeLabel)
                End If
                If LoadLowVoltRestoreAVal(EPNum) > 500.1 Then
                    ERR("should be <= 500mA", LowVoltRestoreAList, LowVoltRestoreALabel)
                End If

                ' DischargeAmps is in amps. The lower bound 0.01 - 0.0001 = 0.0099 lets a 10mA
                ' setting that reads back as 0.00999 pass, while the upper bound gives 10mA of
                ' margin above 40A.
                CurrentV = LoadDischargeAmpsVal(EPNum)
                If CurrentV < 0.01 - 0.0001 Then
                    ERR("should be >= 10mA", DischargeAmpsList, DischargeAmpsLabel)
                End If
                If CurrentV > 40.01 Then
                    ERR("should be <= 40A", DischargeAmpsList, DischargeAmpsLabel)
                End If

                Call BadScreen(EPNum)
#End Region
                ' DischargeMode is reused for fallback volts in millivolts. Chemistry 7 (NiMH in
                ' the message) must be within 3 to 15 mV, and every other chemistry, lithium
                ' included, within 5 to 25 mV. A value of 4 mV therefore passes only for chemistry
                ' 7.
                DischargeMode = LoadFallbackVoltsVal(EPNum)
                If LoadChemistryVal(EPNum) = 7 Then
                    If DischargeMode > 15.0 Then
                        ERR("NiMH should be <= 15mV", FallbackVoltsList, FallbackVoltsLabel)
                    End If
                    If DischargeMode < 3.0 Then
                        ERR("NiMH should be >= 3mV", FallbackVoltsList, FallbackVoltsLabel)
                    End If
                Else
                    If DischargeMode > 25.0 Then
                        ERR("should be <= 25mV", FallbackVoltsList, FallbackVoltsLabel)
                    End If
                    If DischargeMode < 5.0 Then
                        ERR("should be >= 5mV", FallbackVoltsList, FallbackVoltsLabel)
                    End If
                End If
                ' The chain below takes the first matching branch, in this order: 11; 6 or 7; 8;
                ' 12; 10; 3 or 9 with RequireNodes 0; 3 or 9 with RequireNodes 1. Everything else
                ' is split by RequireNodes 1 or 0, and any other value is reported as unknown.
                FirstTimeInPreset = True

                '******************************************************************************************************************************************
                '1***************************************************************************************************************************************
                '******************************************************************************************************************************************
                If FirstTimeInPreset = (LoadChemistryVal(EPNum) = 11) Then   '1 UnbalancedNiMH
                    '************************************************************************************
                    '   Global Variables
                    '************************************************************************************
                    If LoadUnbalCellLimitVal(EPNum) <> 1 Then
                        ' Chemistry 11 (labelled UnbalancedNiMH in its comment) pins both
                        ' unbalanced cell limits to exactly 1 and Cells to 0. Any other value,
                        ' including 2, counts as an error.
                        ERR("should be set to 1", UnbalCellLimitList, UnbalCellLimitLabel)
                    End If
                    If LoadUnbalAutoCellLimitVal(EPNum) <> 1 Then
                        ERR("should be set to 1", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If

                    If LoadCellsVal(EPNum) <> 0 Then
                        ERR("should be set to zero", CellsList, CellsLabel)
                    End If

                    ' StartPacks value 1 is what the message calls None. This rule is repeated in
                    ' the chemistry 6/7 branch.
                    If LoadStartPacksVal(EPNum) <> 1 Then
                        ERR("should be set to None", StartPacksList, StartPacksLabel)
                    End If

                    If LoadLowVoltRestoreVal(EPNum) <> 0 Then
                        ERR("should be set to zero", LowVoltRestoreList, LowVoltRestoreLabel)
                    End If
                    ' Power mode 2 is the constant-current mode per the inline comment.
                    ' Chemistries 11, 6 and 7 all require it, while the lead-acid and lithium
                    ' branches require mode 1.
                    If LoadPowerModeVal(EPNum) <> 2 Then  '2 CCC
                        ERR("should be Constant Current for NiCd/NiMH", PowerModeList, PowerModeLabel)
                    End If
                ElseIf FirstTimeInPreset = (LoadChemistryVal(EPNum) = 6 Or LoadChemistryVal(EPNum) = 7) Then       'HCX9200 or NiCd NiMH
                    '************************************************************************************
                    'Global Variables    HCX9200 or NiCd NiMH Preset
                    '************************************************************************************
                    If LoadPowerModeVal(EPNum) <> 2 Then  '2 CCC
                        ' Chemistries 6 and 7 share this branch. The NiMH-specific fallback limits
                        ' above already distinguish 7 from 6.
                        ERR("should be Constant Current for NiCd/NiMH", PowerModeList, PowerModeLabel)
                    End If
                    CurrentV = LoadCellOverVoltageVal(EPNum)
                    ' Over-voltage per cell must lie from 1.2V to 1.9V inclusive. Either bound
                    ' failing gives the same single message.
                    If CurrentV < 1.2 Or CurrentV > 1.9 Then
                        ERR("should be between 1.2V and 1.9V", CellOverVoltageList, CellOverVoltageLabel)
                    End If
                    ' DischargeMode holds verify-cells minutes here, 1 to 15, and is then reloaded
                    ' with the peak-detect skip time, 1 to 7 minutes.
                    DischargeMode = LoadVerifyCellsMinutesVal(EPNum)
                    If DischargeMode < 1 Then
                        ERR("should be >= 1 minute", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                    End If
                    If DischargeMode > 15 Then
                        ERR("should be <= 15 minutes", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                    End If
                    DischargeMode = LoadPeakDetSkipMinVal(EPNum)
                    If DischargeMode < 1.0 Then
                        ERR("should be >= 1 minute", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If
                    If DischargeMode > 7.0 Then
                        ERR("should be <= 7 min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If
                    If LoadStopCellsChangeVal(EPNum) <> 0 Then
                        ERR("needs to be set to no", StopCellsChangeList, StopCellsChangeLabel)
                    End If
                    ' Trickle current is compared in milliamps, with a 500mA ceiling in this
                    ' branch. The lead-acid branch allows up to 3000.
                    CurrentV = LoadTrickleCurrentVal(EPNum)
                    If CurrentV > 500.0 Then
                        ERR("should be <= 500mA", TrickleCurrentList, TrickleCurrentLabel)
                    End If
                    If LoadRequireNodesVal(EPNum) <> 0 Then
                        ERR("should be set to no", RequireNodesList, RequireNodesLabel)
                    End If

                    ' Screen slot 0 is what the message calls screen 1, and it must hold screen
                    ' index 5.
                    If LoadScreenVal(EPNum, 0) <> 5 Then
                        ERR2("NiCd/NiMH must show the CHEM  CHEM  CHEM in screen 1", Screen0HideList)
                    End If

                    If LoadStartPacksVal(EPNum) <> 1 Then
                        ERR("should be set to None", StartPacksList, StartPacksLabel)
                    End If
                    Call ScreenRemove(EPNum, 12)
                    Call ScreenRemove(EPNum, 10)
                    ' Fuel use must be off in this branch and in chemistry 10. The lead-acid, NiZn
                    ' and lithium branches call CheckFuelErrors instead.
                    If LoadUseFuelVal(EPNum) = 1 Then
                        ERR("should be set to No", UseFuelList, UseFuelLabel)
                    End If
                    ' CurrentV holds the cell count for the next checks. With Cells 10,
                    ' UnbalCellLimit 8 and UnbalAutoCellLimit 8, the checks flag Cells twice, once
                    ' against each limit.
                    CurrentV = LoadCellsVal(EPNum)
                    If CurrentV > 21.0 Then
                        ERR("should be <= 21", CellsList, CellsLabel)
                    End If
                    Dim UnbalCellLimit As Single = LoadUnbalCellLimitVal(EPNum)
                    Dim UnbalAutoCellLimit As Single = LoadUnbalAutoCellLimitVal(EPNum)
                    If CurrentV > UnbalCellLimit Then
                        ERR("should be <= than Unbal Cell Limit", CellsList, CellsLabel)
                    End If
                    If CurrentV > UnbalAutoCellLimit Then
                        ERR("should be <= than Unbal Auto Cell Limit", CellsList, CellsLabel)
                    End If
                    If UnbalCellLimit > 21.0 Then
                        ERR("should be <= 21", UnbalCellLimitList, UnbalCellLimitLabel)
                    End If
                    If UnbalAutoCellLimit > 21.0 Then
                        ERR("should be <= 21", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If
                    ' The auto cell limit may not exceed the manual unbalanced limit. For example,
                    ' 6 and 4 is flagged, while 4 and 6 passes.
                    If UnbalAutoCellLimit > UnbalCellLimit Then
                        ERR("should be <= Unbal Cell Limit", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If

                    ' Both auto charge-rate settings must be zero, so this chemistry is charged
                    ' only at a manual ChargeAmps value. A charge-voltage target must also be
                    ' zero.
                    If LoadMaxAutoChgRateVal(EPNum) <> 0 Then
                        ERR("should be set to none", MaxAutoChgRateList, MaxAutoChgRateLabel)
                    End If
                    If LoadAutoChgRateVal(EPNum) <> 0 Then
                        ERR("should be set to a manual amps setting", ChargeAmpsList, ChargeAmpsLabel)
                    End If
                    If LoadChargeVoltsVal(EPNum) <> 0 Then
                        ERR("should be set to zero", ChargeVoltsList, ChargeVoltsLabel)
                    End If


                    ' Discharge volts per cell must lie from 0.5V to 1.201V. The extra 0.001 lets
                    ' a 1.2V setting that reads back slightly high still pass.
                    CurrentV = LoadDischargeVoltsVal(EPNum)
                    If CurrentV < 0.5 Then
                        ERR("should be >= 0.5V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    If CurrentV > 1.2 + 0.001 Then
                        ERR("should be <= 1.2V", DischargeVoltsList, DischargeVoltsLabel)
                    End If

                    If LoadLowVoltRestoreVal(EPNum) <> 0 Then
                        ERR("should be set to zero", LowVoltRestoreList, LowVoltRestoreLabel)
                    End If
                    ' A trickle timeout of zero is rejected. No upper limit is set in this branch.
                    If LoadTrickleTimeoutVal(EPNum) = 0 Then
                        ERR("should not be zero", TrickleTimeoutList, TrickleTimeoutLabel)
                    End If

                    ' CurrentV holds the maximum cell-detect voltage, 1.2V to 1.901V, and
                    ' DischargeMode holds the minimum, at least 0.5V. The maximum must be strictly
                    ' above the minimum, so 1.5 and 1.5 is flagged.
                    CurrentV = LoadCellDetectMaxVVal(EPNum)
                    If CurrentV < 1.2 Then
                        ERR("should be >= 1.2V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If CurrentV > 1.9 + 0.001 Then
                        ERR("should be <= 1.9V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    DischargeMode = LoadCellDetectMinVVal(EPNum)
                    If DischargeMode < 0.5 Then
                        ERR("should be >= 0.5V", CellDetectMinVList, CellDetectMinVLabel)
                    End If

                    If CurrentV <= DischargeMode Then
                        ERR("should be > Min Cell Detect V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If LoadStoreChgDschVal(EPNum) = 1 Then
                        ERR("should be set to no", StoreChgDschList, StoreChgDschLabel)
                    End If

                    If LoadSafetyChgMaxVal(EPNum) <> 0 Then
                        ERR("should be set to none", SafetyChgMaxList, SafetyChgMaxLabel)
                    End If

                    ' Termination mode 2 is what the message calls Voltage Fallback. Only this
                    ' branch requires it.
                    If LoadTermModeVal(EPNum) <> 2 Then
                        ERR("should be set to Voltage Fallback", TermModeList, TermModeLabel)
                    End If
                    If LoadChgTimeOutVal(EPNum) > 12 Then
                        ERR("should be <= 12 hours", ChgTimeOutList, ChgTimeOutLabel)
                    End If
                    ' ErrorAmpsChange must be 1 only when UnbalCellLimit is above 1. The limit is
                    ' reloaded here rather than taken from the local read above.
                    If LoadErrorAmpsChangeVal(EPNum) <> 1 And LoadUnbalCellLimitVal(EPNum) > 1 Then
                        ERR("should be set to Yes", ErrorAmpsChangeList, ErrorAmpsChangeLabel)
                    End If

                    ' Auto-detect maximum volts must lie from 1.2V to 1.701V.
                    CurrentV = LoadAutoDetectMaxVVal(EPNum)
                    If CurrentV < 1.2 Then
                        ERR("should be >= 1.2V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If
                    If CurrentV > 1.7 + 0.001 Then
                        ERR("should be <= 1.7V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If

                    '******************************************************************************************************************************************
                    '2***************************************************************************************************************************************
                    '******************************************************************************************************************************************
                ElseIf FirstTimeInPreset = (LoadChemistryVal(EPNum) = 8) Then '8  Lead Acid
                    ' Chemistry 8 is Lead Acid per the branch comment. The Cell Count screen,
                    ' index 6, must be visible in the list.
                    If ScreensHaveMenu(EPNum, 6) = False Then
                        ERR2("Screen Cell Count= 00S  is requried to be visible in the list", Screen0HideList)
                    End If
                    If LoadPowerModeVal(EPNum) <> 1 Then
                        ERR("should be CCCV for Lead Acid", PowerModeList, PowerModeLabel)
                    End If
                    ' Over-voltage must lie from 0.9999V to 2.8V. The small margin lets a 1V
                    ' setting that reads back slightly low pass.
                    CurrentV = LoadCellOverVoltageVal(EPNum)
                    If CurrentV < 1.0 - 0.0001 Or CurrentV > 2.8 Then
                        ERR("should be between 1V and 2.8V", CellOverVoltageList, CellOverVoltageLabel)
                    End If
                    CurrentV = LoadVerifyCellsMinutesVal(EPNum)
                    If CurrentV < 1 Then
                        ERR("should be >= 1 minute", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                    End If
                    If CurrentV > 15 Then
                        ERR("should be <= 15 minutes", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                    End If

                    ' Lead acid allows trickle current up to 3000mA. The timeout must be nonzero
                    ' and at most 720 in the units LoadTrickleTimeoutVal returns.
                    If LoadTrickleCurrentVal(EPNum) > 3000.0 Then
                        ERR("should be <= than 3000mA", TrickleCurrentList, TrickleCurrentLabel)
                    End If
                    CurrentV = LoadTrickleTimeoutVal(EPNum)
                    If CurrentV = 0.0 Then
                        ERR("should not be zero", TrickleTimeoutList, TrickleTimeoutLabel)
                    End If
                    If CurrentV > 720 Then
                        ERR("should not be <= 12 Hours", TrickleTimeoutList, TrickleTimeoutLabel)
                    End If
                    If LoadRequireNodesVal(EPNum) <> 0 Then
                        ERR("should be set to no", RequireNodesList, RequireNodesLabel)
                    End If


                    ' As in the 6/7 branch, screen slot 0 must hold index 5.
                    If LoadScreenVal(EPNum, 0) <> 5 Then
                        ERR2("Lead Acid must show the CHEM  CHEM  CHEM in screen 1", Screen0HideList)
                    End If
                    Call ScreenRemove(EPNum, 12)
                    Call CheckFuelErrors(EPNum)
                    If LoadZeroChargeVal(EPNum) = 1 Then
                        ERR("needs to be set to No", ZeroChargeList, ZeroChargeLabel)

                    End If
                    ' Cells and UnbalCellLimit are capped at 12 and UnbalAutoCellLimit at 6. Cells
                    ' must not exceed the manual limit, but unlike the 6/7 branch it is not
                    ' compared with the auto limit.
                    CurrentV = LoadCellsVal(EPNum)
                    If CurrentV > 12.0 Then
                        ERR("should be <= 12", CellsList, CellsLabel)
                    End If
                    Dim UnbalCellLimit As Single = LoadUnbalCellLimitVal(EPNum)
                    Dim UnbalAutoCellLimit As Single = LoadUnbalAutoCellLimitVal(EPNum)
                    If UnbalCellLimit > 12.0 Then
                        ERR("should be <= 12", UnbalCellLimitList, UnbalCellLimitLabel)
                    End If
                    If UnbalAutoCellLimit > 6.0 Then
                        ERR("should be <= 6", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If
                    If CurrentV > UnbalCellLimit Then
                        ERR("should be <= than Unbal Cell Limit", CellsList, CellsLabel)
                    End If
                    If UnbalAutoCellLimit > UnbalCellLimit Then
                        ERR("should be <= Unbal Cell Limit", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If
                    ' The maximum auto charge rate is capped at 1, in C per the message, and the
                    ' chosen auto rate may not exceed it. For example, a max of 0.5 with a rate of
                    ' 0.8 is flagged.
                    CurrentV = LoadMaxAutoChgRateVal(EPNum)
                    If CurrentV > 1.0 Then
                        ERR("should be <= 1C", MaxAutoChgRateList, MaxAutoChgRateLabel)
                    End If
                    If LoadAutoChgRateVal(EPNum) > CurrentV Then
                        ERR("should be set <= the Max Auto Charge Rate", ChargeAmpsList, ChargeAmpsLabel)
                    End If
                    CurrentV = LoadDischargeVoltsVal(EPNum)
                    If CurrentV < 1.0 Then
                        ERR("should be >= 1V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    If CurrentV > 2.0 + 0.001 Then
                        ERR("should be <= 2V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    If LoadLowVoltRestoreVal(EPNum) <> 0 Then
                        ERR("should be set to zero", LowVoltRestoreList, LowVoltRestoreLabel)
                    End If
                    If LoadTrickleOnlyVal(EPNum) = 1 Then
                        ERR("should be set to no", TrickleOnlyList, TrickleOnlyLabel)
                    End If
                    If LoadAutoTrickleVal(EPNum) = 1 Then
                        ERR("should be set to no", AutoTrickleList, AutoTrickleLabel)
                    End If

                    ' cv keeps the lead-acid charge voltage, 2V to 2.7501V, because the
                    ' cell-detect maximum below is derived from it.
                    cv = LoadChargeVoltsVal(EPNum)
                    If cv < 2.0 Then
                        ERR("should be >= 2V", ChargeVoltsList, ChargeVoltsLabel)
                    End If
                    If cv > 2.7501 Then
                        ERR("should be <= 2.75V", ChargeVoltsList, ChargeVoltsLabel)
                    End If
                    ' The maximum cell-detect voltage must be at least 2V, above the minimum
                    ' (itself at least 1.5V), and at most 3.001V.
                    CurrentV = LoadCellDetectMaxVVal(EPNum)
                    If CurrentV < 2.0 Then
                        ERR("should be >= 2V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    DischargeMode = LoadCellDetectMinVVal(EPNum)
                    If DischargeMode < 1.5 Then
                        ERR("should be >= 1.5V", CellDetectMinVList, CellDetectMinVLabel)
                    End If
                    If CurrentV <= DischargeMode Then
                        ERR("should be > Min Cell Detect V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If CurrentV > 3 + 0.001 Then
                        ERR("should be <= 3V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    ' The maximum cell-detect voltage must be at least cv + 50mV, with 1mV of
                    ' slack. With cv 2.40 the threshold is 2.449, so 2.45 passes, 2.44 fails, and
                    ' the message shows 2.450V.
                    If CurrentV < cv + 0.05 - 0.001 Then
                        ERR("should be >= CHARGE VOLTS + 50mV (" & Format(cv + 0.05, "0.000") & "V)", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If LoadStoreChgDschVal(EPNum) = 1 Then
                        ERR("should be set to no", StoreChgDschList, StoreChgDschLabel)

                    End If
                    If LoadSafetyChgMaxVal(EPNum) <> 0 Then
                        ERR("should be set to none", SafetyChgMaxList, SafetyChgMaxLabel)

                    End If
                    CurrentV = LoadPeakDetSkipMinVal(EPNum)
                    If CurrentV < 1.0 Then
                        ERR("should be >= 1min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If
                    If CurrentV > 10 Then
                        ERR("should be <= 10 min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If
                    ' Only termination modes 1, 3 and 4 are accepted. The same rule recurs in the
                    ' NiZn and every lithium branch.
                    CurrentV = LoadTermModeVal(EPNum)
                    If CurrentV <> 1 And CurrentV <> 3 And CurrentV <> 4 Then
                        ERR("should be set to C/? or Reaches Charge Voltage", TermModeList, TermModeLabel)
                    End If
                    ' The charge timeout may be up to 24 in this branch, compared with 12 for
                    ' chemistries 6/7 and 4 for NiZn.
                    If LoadChgTimeOutVal(EPNum) > 24 Then
                        ERR("should be <= 24 hours", ChgTimeOutList, ChgTimeOutLabel)
                    End If
                    If LoadRequireChgVoltsVal(EPNum) <> 0 Then
                        ERR("should be set to no", RequireChgVoltsList, RequireChgVoltsLabel)
                    End If
                    If LoadErrorAmpsChangeVal(EPNum) <> 0 Then
                        ERR("should be set to No", ErrorAmpsChangeList, ErrorAmpsChangeLabel)
                    End If

                    ' Auto-detect maximum volts must lie from 2V to 2.5V inclusive.
                    CurrentV = LoadAutoDetectMaxVVal(EPNum)
                    If CurrentV < 2.0 Then
                        ERR("should be >= 2V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If
                    If CurrentV > 2.5 Then
                        ERR("should be <= 2.5V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If

                    '******************************************************************************************************************************************
                    '3***************************************************************************************************************************************
                    '******************************************************************************************************************************************
                ElseIf FirstTimeInPreset = (LoadChemistryVal(EPNum) = 12) Then
                    ' Chemistry 12 is NiZn per this branch's message, and power mode 1 (CCCV) is
                    ' required.
                    If LoadPowerModeVal(EPNum) <> 1 Then
                        ERR("should be CCCV for NiZn", PowerModeList, PowerModeLabel)
                    End If
                    CurrentV = LoadCellOverVoltageVal(EPNum)
                    ' Over-voltage must lie from 0.9999V to 2.1V.
                    If CurrentV < 1.0 - 0.0001 Or CurrentV > 2.1 Then
                        ERR("should be between 1V and 2.1V", CellOverVoltageList, CellOverVoltageLabel)
                    End If
                    CurrentV = LoadVerifyCellsMinutesVal(EPNum)
                    ' RequireNodes 0 takes the first arm. Every other value, not only 1, takes the
                    ' Else, which requires verify minutes of zero, StopCellsChange 0 and
                    ' ZeroCharge not set.
                    If LoadRequireNodesVal(EPNum) = 0 Then
                        If CurrentV < 1 Then
                            ERR("should be >= 1 minute", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                        End If
                        If CurrentV > 15 Then
                            ERR("should be <= 15 minutes", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                        End If
                        If LoadStopCellsChangeVal(EPNum) <> 1 Then
                            ERR("needs to be set to yes", StopCellsChangeList, StopCellsChangeLabel)
                        End If
                        ' Without nodes, the cell-count screen must be visible and placed in slot
                        ' 1, which the message calls screen 2.
                        If ScreensHaveMenu(EPNum, 6) = False Then
                            ERR2("Screen Cell Count= 00S  is requried to be visible in the list", Screen0HideList)
                        End If
                        If LoadScreenVal(EPNum, 1) <> 6 Then
                            ERR2("UnBalanced Lithium must show the Cell Count= 00S  in screen 2", Screen1HideList)
                        End If
                        Call ScreenRemove(EPNum, 12)

                    Else
                        If CurrentV <> 0 Then
                            ERR("should be set to none", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                        End If
                        If LoadStopCellsChangeVal(EPNum) <> 0 Then
                            ERR("needs to be set to no", StopCellsChangeList, StopCellsChangeLabel)
                        End If
                        If LoadZeroChargeVal(EPNum) = 1 Then
                            ERR("needs to be set to No", ZeroChargeList, ZeroChargeLabel)
                        End If
                    End If

                    ' The CV timeout must be at least 15 minutes whether or not nodes are
                    ' required.
                    If LoadCVTimeoutMinVal(EPNum) < 15 Then
                        ERR("should be set >= 15 Min", CVTimeoutList, CVTimeoutLabel)
                    End If

                    If LoadTrickleCurrentVal(EPNum) <> 0 Then
                        ERR("should be set to zero", TrickleCurrentList, TrickleCurrentLabel)
                    End If
                    If LoadScreenVal(EPNum, 0) <> 5 Then
                        ERR2("Unbalanced Lithium must show the CHEM  CHEM  CHEM in screen 1", Screen0HideList)
                    End If


                    ' An error is raised only when both screen 9 and screen 3 are hidden. Either
                    ' one being visible is enough.
                    If ScreensHaveMenu(EPNum, 9) = False And ScreensHaveMenu(EPNum, 3) = False Then
                        ERR2("Screen 00S Pack=00.000V or CHEM +0.00A 0000 is requried to be visible in the list", Screen0HideList)
                    End If
                    Call CheckFuelErrors(EPNum)
                    ' The cell count itself has no absolute cap here. It is limited only by
                    ' UnbalCellLimit, which is capped at 8, while the auto limit is capped at 4.
                    CurrentV = LoadCellsVal(EPNum)
                    Dim UnbalCellLimit As Single = LoadUnbalCellLimitVal(EPNum)
                    Dim UnbalAutoCellLimit As Single = LoadUnbalAutoCellLimitVal(EPNum)
                    If UnbalCellLimit > 8.0 Then
                        ERR("should be <= 8", UnbalCellLimitList, UnbalCellLimitLabel)
                    End If
                    If UnbalAutoCellLimit > 4 Then
                        ERR("should be <= 4", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If
                    If CurrentV > UnbalCellLimit Then
                        ERR("should be <= Unbal Cell Limit", CellsList, CellsLabel)
                    End If
                    If UnbalAutoCellLimit > UnbalCellLimit Then
                        ERR("should be <= Unbal Cell Limit", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If
                    ' Any positive auto charge rate or maximum auto rate is rejected, so NiZn
                    ' charges only at a manual current.
                    CurrentV = LoadMaxAutoChgRateVal(EPNum)
                    If CurrentV > 0.0 Then
                        ERR("should be set to none", MaxAutoChgRateList, MaxAutoChgRateLabel)
                    End If
                    If LoadAutoChgRateVal(EPNum) > 0.0 Then
                        ERR("should be set to none", ChargeAmpsList, ChargeAmpsLabel)
                    End If
                    ' cv keeps the NiZn charge voltage, 0.5V to 2V, for the cell-detect checks
                    ' that follow.
                    cv = LoadChargeVoltsVal(EPNum)
                    If cv < 0.5 Then
                        ERR("should be >= 0.5V", ChargeVoltsList, ChargeVoltsLabel)
                    End If
                    If cv > 2.0 Then
                        ERR("should be <= 2V", ChargeVoltsList, ChargeVoltsLabel)
                    End If
                    CurrentV = LoadCellDetectMaxVVal(EPNum)
                    If CurrentV < 1.6 Then
                        ERR("should be >= 1.6V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    ' The test for a maximum above cv and the +50mV test below overlap. With cv
                    ' 1.90, a maximum of 1.92 fails only the +50mV test (threshold 1.949), while
                    ' 1.90 fails both and counts two errors.
                    If cv >= CurrentV Then
                        ERR("should be > the charge voltage", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If CurrentV > 2.0 + 0.001 Then
                        ERR("should be <= 2V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If CurrentV < cv + 0.05 - 0.001 Then
                        ERR("should be >= CHARGE VOLTS + 50mV (" & Format(cv + 0.05, "0.000") & "V)", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    ' DischargeMode now holds the minimum cell-detect voltage. It must be at least
                    ' 1.2V and strictly below the maximum kept in CurrentV.
                    DischargeMode = LoadCellDetectMinVVal(EPNum)
                    If DischargeMode < 1.2 Then
                        ERR("should be >= 1.2V", CellDetectMinVList, CellDetectMinVLabel)
                    End If

                    If CurrentV <= DischargeMode Then
                        ERR("should be > Min Cell Detect V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If

                    ' Discharge volts per cell must lie from 0.5V to 1.701V.
                    CurrentV = LoadDischargeVoltsVal(EPNum)
                    If CurrentV < 0.5 Then
                        ERR("should be >= 0.5V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    If CurrentV > 1.7 + 0.001 Then
                        ERR("should be <= 1.7V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    ' dv holds low-volt restore volts, which here have only an upper bound of
                    ' 1.601V. The restore current on the next check must be nonzero.
                    dv = LoadLowVoltRestoreVal(EPNum)
                    If dv > 1.6 + 0.001 Then
                        ERR("should be <= 1.6V", LowVoltRestoreList, LowVoltRestoreLabel)
                    End If
                    If LoadLowVoltRestoreAVal(EPNum) = 0 Then
                        ERR("should not be zero", LowVoltRestoreAList, LowVoltRestoreALabel)
                    End If

                    If LoadTrickleOnlyVal(EPNum) = 1 Then
                        ERR("should be set to no", TrickleOnlyList, TrickleOnlyLabel)
                    End If
                    If LoadAutoTrickleVal(EPNum) = 1 Then
                        ERR("should be set to no", AutoTrickleList, AutoTrickleLabel)
                    End If
                    CurrentV = LoadPeakDetSkipMinVal(EPNum)
                    If CurrentV < 1.0 Then
                        ERR("should be >= 1min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If
                    If CurrentV > 10 Then
                        ERR("should be <= 10 min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If

                    ' As in the other branches, only termination modes 1, 3 or 4 are accepted.
                    CurrentV = LoadTermModeVal(EPNum)
                    If CurrentV <> 1.0 And CurrentV <> 3.0 And CurrentV <> 4.0 Then
                        ERR("should be set to C/? or Reaches Charge Voltage", TermModeList, TermModeLabel)
                    End If

                    ' The NiZn charge timeout is capped at 4, and RequireChgVolts must be 0.
                    If LoadChgTimeOutVal(EPNum) > 4 Then
                        ERR("should be <= 4 hours", ChgTimeOutList, ChgTimeOutLabel)
                    End If

                    If LoadRequireChgVoltsVal(EPNum) <> 0 Then
                        ERR("should be set to no", RequireChgVoltsList, RequireChgVoltsLabel)
                    End If
                    ' A CV termination index of 0 is rejected. The message calls that setting
                    ' 1/20C.
                    If LoadCVTerminationVal(EPNum) = 0 Then
                        ERR("should not be set at 1/20C", CVTerminationList, CVTerminationLabel)
                    End If

                    If LoadErrorAmpsChangeVal(EPNum) <> 0 Then
                        ERR("should be set to No", ErrorAmpsChangeList, ErrorAmpsChangeLabel)
                    End If

                    ' Auto-detect maximum volts must lie from 1.6V to 2V and be strictly above the
                    ' charge voltage, which is reloaded here rather than taken from cv.
                    CurrentV = LoadAutoDetectMaxVVal(EPNum)
                    If CurrentV < 1.6 Then
                        ERR("should be >= 1.6V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If
                    If CurrentV > 2.0 Then
                        ERR("should be <= 2V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If
                    If LoadChargeVoltsVal(EPNum) >= CurrentV Then
                        ERR("should be > the charge voltage", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If

                    '******************************************************************************************************************************************
                    '4***************************************************************************************************************************************
                    '******************************************************************************************************************************************
                ElseIf FirstTimeInPreset = (LoadChemistryVal(EPNum) = 10) Then
                    ' Chemistry 10 requires power mode 0, which the message calls OFF (No
                    ' Charging). Cycles and StoreChgDsch repeat the global none/no rules, so a
                    ' violation here is counted again.
                    If LoadPowerModeVal(EPNum) <> 0 Then
                        ERR("should be set to OFF (No Charging)", PowerModeList, PowerModeLabel)
                    End If
                    If LoadCyclesVal(EPNum) <> 0 Then
                        ERR("should be set to none", CyclesList, CyclesLabel)
                    End If
                    If LoadStoreChgDschVal(EPNum) <> 0 Then
                        ERR("should be set to no", StoreChgDschList, StoreChgDschLabel)
                    End If

                    ' Trickle current and charge amps must equal exactly 10 (milliamps). These are
                    ' exact Single comparisons, so 10.001 is flagged.
                    If LoadTrickleCurrentVal(EPNum) <> 10 Then
                        ERR("should be set to 10mA", TrickleCurrentList, TrickleCurrentLabel)
                    End If
                    If LoadAutoChgRateVal(EPNum) <> 0 Then
                        ERR("should be set to manual charge", ChargeAmpsList, ChargeAmpsLabel)
                    End If
                    If LoadChargeAmpsVal(EPNum) <> 10 Then
                        ERR("should be set to 10mA", ChargeAmpsList, ChargeAmpsLabel)
                    End If
                    ' Safety charge amps must be exactly 0 and charge volts 0, matching the
                    ' no-charging power mode.
                    If LoadSafetyChgAmpsVal(EPNum) <> 0.0 Then
                        ERR("should be set to 0mA", SafetyChgAmpsList, SafetyChgAmpsLabel)
                    End If
                    If LoadChargeVoltsVal(EPNum) <> 0 Then
                        ERR("should be set to zero", ChargeVoltsList, ChargeVoltsLabel)
                    End If
                    If LoadUseFuelVal(EPNum) = 1 Then
                        ERR("should be set to No", UseFuelList, UseFuelLabel)
                    End If
                    Call ScreenRemove(EPNum, 10)
                    Call ScreenRemove(EPNum, 13)
                    ' Screen 12 is removed only when nodes are not required. Screens 10 and 13 are
                    ' removed in either case.
                    If LoadRequireNodesVal(EPNum) = 0 Then
                        Call ScreenRemove(EPNum, 12)
                    End If

                    '******************************************************************************************************************************************
                    '5***************************************************************************************************************************************
                    '******************************************************************************************************************************************
                ElseIf FirstTimeInPreset = ((LoadChemistryVal(EPNum) = 3 Or LoadChemistryVal(EPNum) = 9) And LoadRequireNodesVal(EPNum) = 0) Then
                    ' Chemistries 3 and 9 without required nodes land here, and the messages treat
                    ' them as unbalanced lithium. The cell-count screen must be visible.
                    If ScreensHaveMenu(EPNum, 6) = False Then
                        ERR2("Screen Cell Count= 00S  is requried to be visible in the list", Screen0HideList)
                    End If
                    If LoadPowerModeVal(EPNum) <> 1 Then
                        ERR("should be CCCV for Lithium", PowerModeList, PowerModeLabel)
                    End If
                    ' Over-voltage must lie from 3V to 4.2501V. The 0.0001 lets a 4.25V setting
                    ' that reads back slightly high pass.
                    CurrentV = LoadCellOverVoltageVal(EPNum)
                    If CurrentV < 3.0 Or CurrentV > 4.2501 Then
                        ERR("should be between 3V and 4.25V", CellOverVoltageList, CellOverVoltageLabel)
                    End If
                    ' Verify-cells minutes are limited to 1 to 5 here, tighter than the 1 to 15 of
                    ' the NiMH, lead-acid and NiZn branches.
                    CurrentV = LoadVerifyCellsMinutesVal(EPNum)
                    If CurrentV < 1 Then
                        ERR("should be >= 1 minute", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                    End If
                    If CurrentV > 5 Then
                        ERR("should be <= 5 minutes", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                    End If
                    ' Together with the global rule that rejects values above 1, a preset with an
                    ' empty OEMPassword passes here only if LowVoltTime is greater than 0 and at
                    ' most 1.
                    If OEMPassword = "" And LoadLowVoltTimeVal(EPNum) = 0 Then
                        ERR("Flag a Bad Pack is only for OEM usage", LowVoltTimeList, LowVoltTimeLabel)

                    End If

                    If LoadStopCellsChangeVal(EPNum) <> 1 Then
                        ERR("needs to be set to yes", StopCellsChangeList, StopCellsChangeLabel)
                    End If

                    If LoadTrickleCurrentVal(EPNum) <> 0 Then
                        ERR("should be set to zero", TrickleCurrentList, TrickleCurrentLabel)
                    End If

                    ' Slot 0 must hold screen 5 and slot 1 screen 6, which the messages call
                    ' screens 1 and 2.
                    If LoadScreenVal(EPNum, 0) <> 5 Then
                        ERR2("Unbalanced Lithium must show the CHEM  CHEM  CHEM in screen 1", Screen0HideList)
                    End If
                    If LoadScreenVal(EPNum, 1) <> 6 Then
                        ERR2("UnBalanced Lithium must show the Cell Count= 00S  in screen 2", Screen1HideList)
                    End If

                    If ScreensHaveMenu(EPNum, 9) = False And ScreensHaveMenu(EPNum, 3) = False Then
                        ERR2("Screen 00S Pack=00.000V or CHEM +0.00A 0000 is requried to be visible in the list", Screen0HideList)
                    End If
                    Call ScreenRemove(EPNum, 12)
                    Call CheckFuelErrors(EPNum)
                    If LoadZeroChargeVal(EPNum) = 1 Then
                        ERR("needs to be set to No", ZeroChargeList, ZeroChargeLabel)

                    End If
                    ' UnbalCellLimit is capped at 10 and the auto limit at 5. Cells may not exceed
                    ' the manual limit, and the auto limit may not exceed it either.
                    CurrentV = LoadCellsVal(EPNum)
                    Dim UnbalCellLimit As Single = LoadUnbalCellLimitVal(EPNum)
                    Dim UnbalAutoCellLimit As Single = LoadUnbalAutoCellLimitVal(EPNum)
                    If UnbalCellLimit > 10.0 Then
                        ERR("should be <= 10", UnbalCellLimitList, UnbalCellLimitLabel)
                    End If
                    If UnbalAutoCellLimit > 5.0 Then
                        ERR("should be <= 5", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If
                    If CurrentV > UnbalCellLimit Then
                        ERR("should be <= than Unbal Cell Limit", CellsList, CellsLabel)
                    End If
                    If UnbalAutoCellLimit > UnbalCellLimit Then
                        ERR("should be <= Unbal Cell Limit", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If
                    ' The maximum auto charge rate may be up to 3, in C per the message, and the
                    ' chosen rate may not exceed it.
                    CurrentV = LoadMaxAutoChgRateVal(EPNum)
                    If CurrentV > 3.0 Then
                        ERR("should be <= 3C", MaxAutoChgRateList, MaxAutoChgRateLabel)
                    End If
                    If LoadAutoChgRateVal(EPNum) > CurrentV Then
                        ERR("should be set <= the Max Auto Charge Rate", ChargeAmpsList, ChargeAmpsLabel)
                    End If
                    ' cv keeps the charge voltage, 3V to 4.001V, which the cell-detect maximum
                    ' must exceed by at least 49mV.
                    cv = LoadChargeVoltsVal(EPNum)
                    If cv < 3.0 Then
                        ERR("should be >= 3V", ChargeVoltsList, ChargeVoltsLabel)
                    End If
                    If cv > 4.0 + 0.001 Then
                        ERR("should be <= 4V", ChargeVoltsList, ChargeVoltsLabel)
                    End If
                    ' The maximum cell-detect voltage must lie from 3.6V to 5.001V. With cv 4.0 it
                    ' must also reach 4.049, and it must stay above a minimum that is itself at
                    ' least 2.7V.
                    CurrentV = LoadCellDetectMaxVVal(EPNum)
                    If CurrentV < 3.6 Then
                        ERR("should be >= 3.6V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If cv >= CurrentV Then
                        ERR("should be > the charge voltage", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If CurrentV > 5 + 0.001 Then
                        ERR("should be <= 5V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    If CurrentV < cv + 0.05 - 0.001 Then
                        ERR("should be >= CHARGE VOLTS + 50mV (" & Format(cv + 0.05, "0.000") & "V)", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If
                    DischargeMode = LoadCellDetectMinVVal(EPNum)
                    If DischargeMode < 2.7 Then
                        ERR("should be >= 2.7V", CellDetectMinVList, CellDetectMinVLabel)
                    End If

                    If CurrentV <= DischargeMode Then
                        ERR("should be > Min Cell Detect V", CellDetectMaxVList, CellDetectMaxVLabel)

                    End If
                    ' Discharge volts per cell must lie from 2V to 3.601V.
                    CurrentV = LoadDischargeVoltsVal(EPNum)
                    If CurrentV < 2.0 Then
                        ERR("should be >= 2V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    If CurrentV > 3.6 + 0.001 Then
                        ERR("should be <= 3.6V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    ' Low-volt restore must lie from 2V to 3.301V, with a nonzero restore current.
                    dv = LoadLowVoltRestoreVal(EPNum)
                    If dv < 2 Then
                        ERR("should be >= 2V", LowVoltRestoreList, LowVoltRestoreLabel)
                    End If
                    If dv > 3.3 + 0.001 Then
                        ERR("should be <= 3.3V", LowVoltRestoreList, LowVoltRestoreLabel)
                    End If
                    If LoadLowVoltRestoreAVal(EPNum) = 0 Then
                        ERR("should not be zero", LowVoltRestoreAList, LowVoltRestoreALabel)

                    End If
                    If LoadTrickleOnlyVal(EPNum) = 1 Then
                        ERR("should be set to no", TrickleOnlyList, TrickleOnlyLabel)

                    End If
                    If LoadAutoTrickleVal(EPNum) = 1 Then
                        ERR("should be set to no", AutoTrickleList, AutoTrickleLabel)
                    End If
                    CurrentV = LoadPeakDetSkipMinVal(EPNum)
                    If CurrentV < 1.0 Then
                        ERR("should be >= 1min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If
                    If CurrentV > 10 Then
                        ERR("should be <= 10 min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If

                    ' Only termination modes 1, 3 or 4 pass. The timeout is capped at 4 and the CV
                    ' timeout must equal exactly 15 minutes.
                    CurrentV = LoadTermModeVal(EPNum)
                    If CurrentV <> 1 And CurrentV <> 3 And CurrentV <> 4 Then
                        ERR("should be set to C/? or Reaches Charge Voltage", TermModeList, TermModeLabel)
                    End If


                    If LoadChgTimeOutVal(EPNum) > 4 Then
                        ERR("should be <= 4 hours", ChgTimeOutList, ChgTimeOutLabel)
                    End If
                    If LoadCVTimeoutMinVal(EPNum) <> 15 Then
                        ERR("should be set to 15 Min", CVTimeoutList, CVTimeoutLabel)
                    End If

                    If LoadRequireChgVoltsVal(EPNum) <> 0 Then
                        ERR("should be set to no", RequireChgVoltsList, RequireChgVoltsLabel)

                    End If
                    ' CV termination index 0, the 1/20C setting per the message, is rejected here
                    ' as in NiZn.
                    If LoadCVTerminationVal(EPNum) = 0 Then
                        ERR("should not be set at 1/20C", CVTerminationList, CVTerminationLabel)
                    End If

                    If LoadErrorAmpsChangeVal(EPNum) <> 0 Then
                        ERR("should be set to No", ErrorAmpsChangeList, ErrorAmpsChangeLabel)
                    End If

                    ' Auto-detect maximum volts must lie from 3.6V to 4V and stay strictly above
                    ' the charge voltage. With charge volts at 4.0, no auto-detect value can pass
                    ' both rules.
                    CurrentV = LoadAutoDetectMaxVVal(EPNum)
                    If CurrentV < 3.6 Then
                        ERR("should be >= 3.6V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If
                    If CurrentV > 4.0 Then
                        ERR("should be <= 4V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If
                    If LoadChargeVoltsVal(EPNum) >= CurrentV Then
                        ERR("should be > the charge voltage", AutoDetectMaxVList, AutoDetectMaxVLabel)
                    End If



                    '******************************************************************************************************************************************
                    '6***************************************************************************************************************************************
                    '******************************************************************************************************************************************
                ElseIf FirstTimeInPreset = ((LoadChemistryVal(EPNum) = 3 Or LoadChemistryVal(EPNum) = 9) And LoadRequireNodesVal(EPNum) = 1) Then
                    ' Chemistries 3 and 9 with RequireNodes 1 land here. Balance settings are
                    ' checked in this branch, and the NiZn and unbalanced-lithium cell-detect
                    ' pairing with cv is not applied.
                    If LoadPowerModeVal(EPNum) <> 1 Then
                        ERR("should be CCCV for Lithium", PowerModeList, PowerModeLabel)
                    End If
                    ' The over-voltage ceiling rises to 4.35V with nodes, compared with 4.2501V
                    ' without.
                    CurrentV = LoadCellOverVoltageVal(EPNum)
                    If CurrentV < 3.0 Or CurrentV > 4.35 Then
                        ERR("should be between 3V and 4.35V", CellOverVoltageList, CellOverVoltageLabel)
                    End If
                    ' With nodes required, the verify-cells minutes, StopCellsChange and trickle
                    ' current must all be zero or no.
                    If LoadVerifyCellsMinutesVal(EPNum) <> 0 Then
                        ERR("should be set to none", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                    End If
                    CurrentV = LoadPeakDetSkipMinVal(EPNum)
                    If CurrentV < 1.0 Then
                        ERR("should be >= 1min", PeakDetSkipMinList, PeakDetSkipMinLabel)

                    End If
                    If CurrentV > 10 Then
                        ERR("should be <= 10 min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                    End If

                    If OEMPassword = "" And LoadLowVoltTimeVal(EPNum) = 0 Then
                        ERR("Flag a Bad Pack is only for OEM usage", LowVoltTimeList, LowVoltTimeLabel)
                    End If
                    If LoadStopCellsChangeVal(EPNum) <> 0 Then
                        ERR("needs to be set to no", StopCellsChangeList, StopCellsChangeLabel)
                    End If

                    If LoadTrickleCurrentVal(EPNum) <> 0 Then
                        ERR("should be set to zero", TrickleCurrentList, TrickleCurrentLabel)
                    End If

                    ' At least one of screens 9 and 3 must be visible, but slots 0 and 1 are not
                    ' pinned in this branch.
                    If ScreensHaveMenu(EPNum, 9) = False And ScreensHaveMenu(EPNum, 3) = False Then
                        ERR2("Screen 00S Pack=00.000V or CHEM +0.00A 0000 is requried to be visible in the list", Screen0HideList)
                    End If

                    Call CheckFuelErrors(EPNum)

                    If LoadZeroChargeVal(EPNum) = 1 Then
                        ERR("needs to be set to No", ZeroChargeList, ZeroChargeLabel)
                    End If
                    ' Cells is capped at 8, UnbalCellLimit at 5 and the auto limit at 8, with no
                    ' cross-check between the three in this branch.
                    If LoadCellsVal(EPNum) > 8.0 Then
                        ERR("should be <= 8", CellsList, CellsLabel)
                    End If

                    If LoadUnbalCellLimitVal(EPNum) > 5.0 Then
                        ERR("should be <= 5", UnbalCellLimitList, UnbalCellLimitLabel)
                    End If
                    If LoadUnbalAutoCellLimitVal(EPNum) > 8.0 Then
                        ERR("should be <= 8", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                    End If

                    ' The maximum auto charge rate may be up to 5, in C per the message, and the
                    ' chosen rate may not exceed it.
                    CurrentV = LoadMaxAutoChgRateVal(EPNum)
                    If CurrentV > 5 Then
                        ERR("should be <= 5C", MaxAutoChgRateList, MaxAutoChgRateLabel)
                    End If
                    If LoadAutoChgRateVal(EPNum) > CurrentV Then
                        ERR("should be set <= the Max Auto Charge Rate", ChargeAmpsList, ChargeAmpsLabel)
                    End If

                    ' Charge volts stay in CurrentV, not in cv. The balance-start check below
                    ' reloads them from the preset for its comparison.
                    CurrentV = LoadChargeVoltsVal(EPNum)

                    If CurrentV < 3.0 Then
                        ERR("should be >= 3V", ChargeVoltsList, ChargeVoltsLabel)

                    End If
                    If CurrentV > 4.0 + 0.001 Then
                        ERR("should be <= 4V", ChargeVoltsList, ChargeVoltsLabel)

                    End If
                    CurrentV = LoadDischargeVoltsVal(EPNum)
                    If CurrentV < 2.0 Then
                        ERR("should be >= 2V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    If CurrentV > 3.6 + 0.001 Then
                        ERR("should be <= 3.6V", DischargeVoltsList, DischargeVoltsLabel)
                    End If
                    ' Low-volt restore must lie from 2.5V to 3.301V, with a nonzero restore
                    ' current.
                    CurrentV = LoadLowVoltRestoreVal(EPNum)
                    If CurrentV < 2.5 Then
                        ERR("should be >= 2.5V", LowVoltRestoreList, LowVoltRestoreLabel)
                    End If
                    If CurrentV > 3.3 + 0.001 Then
                        ERR("should be <= 3.3V", LowVoltRestoreList, LowVoltRestoreLabel)

                    End If
                    If LoadLowVoltRestoreAVal(EPNum) = 0 Then
                        ERR("should not be zero", LowVoltRestoreAList, LowVoltRestoreALabel)
                    End If
                    If LoadTrickleOnlyVal(EPNum) = 1 Then
                        ERR("should be set to no", TrickleOnlyList, TrickleOnlyLabel)
                    End If
                    If LoadAutoTrickleVal(EPNum) = 1 Then
                        ERR("should be set to no", AutoTrickleList, AutoTrickleLabel)
                    End If
                    ' The maximum cell-detect voltage must lie from 4.3V to 5.001V. No minimum
                    ' cell-detect or charge-volts margin is checked here.
                    CurrentV = LoadCellDetectMaxVVal(EPNum)
                    If CurrentV < 4.3 Then
                        ERR("should be >= 4.3V", CellDetectMaxVList, CellDetectMaxVLabel)

                    End If
                    If CurrentV > 5.0 + 0.001 Then
                        ERR("should be <= 5V", CellDetectMaxVList, CellDetectMaxVLabel)
                    End If

                    ' dv holds the balance mode until the dead-band load overwrites it. Both
                    ' balance-mode tests must therefore stay above that load.
                    dv = LoadBalanceModeVal(EPNum)
                    CurrentV = LoadSafetyChgMaxVal(EPNum)
                    ' A SafetyChgMax below 3V is rejected only when the balance mode is above 0,
                    ' while a value above 3.901V is rejected in every case.
                    If CurrentV < 3.0 And dv > 0 Then
                        ERR("should be greater than 3 volts", SafetyChgMaxList, SafetyChgMaxLabel)
                    End If
                    If CurrentV > 3.9 + 0.001 Then
                        ERR("should be less than 3.9 volts", SafetyChgMaxList, SafetyChgMaxLabel)
                    End If
                    ' SafetyChgDiff must be at least 250 and no more than SafetyChgDiffMax, a
                    ' value declared outside this method.
                    Dim SafeTyChgDiff As Single = LoadSafetyChgDiffVal(EPNum)
                    If SafeTyChgDiff < 250.0 Then
                        ERR("should be >= 250mV", SafetyChgDiffList, SafetyChgDiffLabel)
                    End If

                    If SafeTyChgDiff > SafetyChgDiffMax Then
                        ERR("should be <= 350mV", SafetyChgDiffList, SafetyChgDiffLabel)
                    End If

                    ' Balance modes 0, 1 and 2 are accepted, and anything above 2 is flagged.
                    If dv > 2.0 Then
                        ERR("should be the one of the first 3 choices", BalanceModeList, BalanceModeLabel)
                    End If
                    ' Balance start volts must lie from 3V to 3.301V and may not exceed the
                    ' preset's charge volts.
                    CurrentV = LoadBalanceStartVoltsVal(EPNum)
                    If CurrentV < 3.0 Then
                        ERR("should be >= 3 volts", BalanceStartVoltsList, BalanceStartVoltsLabel)
                    End If
                    If CurrentV > 3.3 + 0.001 Then
                        ERR("should be <= 3.3 volts", BalanceStartVoltsList, BalanceStartVoltsLabel)
                    End If
                    If CurrentV > LoadChargeVoltsVal(EPNum) Then
                        ERR("should be < CHARGE VOLTS", BalanceStartVoltsList, BalanceStartVoltsLabel)
                    End If

                    ' The balance set point must lie from -50 to 0.001 (millivolts per the
                    ' messages).
                    CurrentV = LoadBalSetPointVal(EPNum)
                    If CurrentV < -50.0 Then
                        ERR("shoud be >= -50mV", BalSetPointList, BalSetPointLabel)

                    End If
                    If CurrentV > 0.0 + 0.001 Then
                        ERR("should be <= 0mV", BalSetPointList, BalSetPointLabel)

                    End If
                    ' The dead band is loaded into dv and must lie from 1 to 50.
                    dv = LoadBalDeadBandVal(EPNum)
                    If dv < 1.0 Then
                        ERR("should be > 1mV", BalDeadBandList, BalDeadBandLabel)
                    End If

                    If dv > 50.0 Then
                        ERR("should be less than 50mV", BalDeadBandList, BalDeadBandLabel)
                    End If
                    ' The ratio |set point / dead band| must lie from 0.25 to 0.75. A set point of
                    ' -10 with a dead band of 20 gives 0.5 and passes, -20 with 20 gives 1.0 and
                    ' fails, and -4 with 20 gives 0.2 and fails. A zero dead band skips the ratio,
                    ' having already failed the lower-bound test.
                    If dv <> 0 Then
                        dv = Math.Abs(CurrentV / dv)
                        If dv > (1 / 2 + 1 / 4) Or dv < (1 / 2 - 1 / 4) Then
                            ERR("should be about half of the Balance Dead Band", BalSetPointList, BalSetPointLabel)
                        End If
                    End If
                    ' The balance current limit must lie from 100 to 2000 (mA per the messages).
                    CurrentV = LoadBalAmpsLimitVal(EPNum)
                    If CurrentV < 100.0 Then
                        ERR("should be > 100mA", BalAmpsLimitList, BalAmpsLimitLabel)
                    End If
                    If CurrentV > 2000.0 Then
                        ERR("should be <= 2A", BalAmpsLimitList, BalAmpsLimitLabel)
                    End If
                    CurrentV = LoadTermModeVal(EPNum)
                    If CurrentV <> 1 And CurrentV <> 3 And CurrentV <> 4 Then
                        ERR("should be set to C/? or Reaches Charge Voltage", TermModeList, TermModeLabel)
                    End If
                    ' The charge timeout may be up to 16 here, and ErrorAmpsChange must be no.
                    If LoadChgTimeOutVal(EPNum) > 16 Then
                        ERR("should be <= 16 hours", ChgTimeOutList, ChgTimeOutLabel)
                    End If

                    If LoadErrorAmpsChangeVal(EPNum) <> 0 Then
                        ERR("should be set to No", ErrorAmpsChangeList, ErrorAmpsChangeLabel)
                    End If
                Else

                    '******************************************************************************************************************************************
                    '7***************************************************************************************************************************************
                    '******************************************************************************************************************************************
                    If FirstTimeInPreset = (LoadRequireNodesVal(EPNum) = 1) Then
                        ' This arm is reached by any chemistry not matched above, such as 13 or 0,
                        ' and by 3 or 9 when RequireNodes is neither 0 nor 1. Such a 3 or 9 preset
                        ' fails both tests here and is reported as unknown.
                        If LoadPowerModeVal(EPNum) <> 1 Then
                            ERR("should be CCCV for Lithium", PowerModeList, PowerModeLabel)
                        End If
                        ' Chemistry 13 gets a higher over-voltage ceiling, 4.4001V, than the other
                        ' chemistries that reach this arm, which stop at 4.35V.
                        If LoadChemistryVal(EPNum) = 13 Then
                            CurrentV = LoadCellOverVoltageVal(EPNum)
                            If CurrentV < 3.0 Or CurrentV > 4.4001 Then
                                ERR("should be between 3V and 4.40V", CellOverVoltageList, CellOverVoltageLabel)
                            End If
                        Else
                            CurrentV = LoadCellOverVoltageVal(EPNum)
                            If CurrentV < 3.0 Or CurrentV > 4.35 Then
                                ERR("should be between 3V and 4.35V", CellOverVoltageList, CellOverVoltageLabel)
                            End If
                        End If
                        ' As in the other node branch, the verify minutes, StopCellsChange and
                        ' trickle current must be zero or no.
                        If LoadVerifyCellsMinutesVal(EPNum) <> 0 Then
                            ERR("should be set to none", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                        End If
                        If LoadStopCellsChangeVal(EPNum) <> 0 Then
                            ERR("needs to be set to no", StopCellsChangeList, StopCellsChangeLabel)
                        End If

                        If LoadTrickleCurrentVal(EPNum) <> 0 Then
                            ERR("should be set to zero", TrickleCurrentList, TrickleCurrentLabel)
                        End If

                        Call CheckFuelErrors(EPNum)

                        ' With an empty OEMPassword, a LowVoltTime of 0 is rejected. Combined with
                        ' the global check, only values above 0 and at most 1 pass.
                        If OEMPassword = "" And LoadLowVoltTimeVal(EPNum) = 0 Then
                            ERR("Flag a Bad Pack is only for OEM usage", LowVoltTimeList, LowVoltTimeLabel)
                        End If

                        If LoadZeroChargeVal(EPNum) = 1 Then
                            ERR("needs to be set to No", ZeroChargeList, ZeroChargeLabel)

                        End If
                        ' Cells is capped at 8, and both unbalanced cell limits at 4.
                        If LoadCellsVal(EPNum) > 8.0 Then
                            ERR("should be <= 8", CellsList, CellsLabel)
                        End If
                        If LoadUnbalCellLimitVal(EPNum) > 4.0 Then
                            ERR("should be <= 4", UnbalCellLimitList, UnbalCellLimitLabel)
                        End If
                        If LoadUnbalAutoCellLimitVal(EPNum) > 4.0 Then
                            ERR("should be <= 4", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                        End If
                        ' The maximum auto charge rate may be up to 3, and the chosen rate may not
                        ' exceed it.
                        CurrentV = LoadMaxAutoChgRateVal(EPNum)
                        If CurrentV > 3.0 Then
                            ERR("should be <= 3C", MaxAutoChgRateList, MaxAutoChgRateLabel)
                        End If
                        If LoadAutoChgRateVal(EPNum) > CurrentV Then
                            ERR("should be set <= the Max Auto Charge Rate", ChargeAmpsList, ChargeAmpsLabel)
                        End If
                        ' Charge volts must be at least 3V, with an upper bound of 4.351V for
                        ' chemistry 13 and 4.301V for every other chemistry in this arm.
                        CurrentV = LoadChargeVoltsVal(EPNum)
                        If CurrentV < 3.0 Then
                            ERR("should be >= 3V", ChargeVoltsList, ChargeVoltsLabel)
                        End If
                        If LoadChemistryVal(EPNum) = 13 Then
                            If CurrentV > 4.35 + 0.001 Then
                                ERR("should be <= 4.35V", ChargeVoltsList, ChargeVoltsLabel)
                            End If
                        Else
                            If CurrentV > 4.3 + 0.001 Then
                                ERR("should be <= 4.30V", ChargeVoltsList, ChargeVoltsLabel)
                            End If
                        End If

                        ' Discharge volts must lie from 2.5V to 4V, and low-volt restore from 2.5V
                        ' to 3.601V with a nonzero restore current.
                        CurrentV = LoadDischargeVoltsVal(EPNum)
                        If CurrentV < 2.5 Then
                            ERR("should be >= 2.5V", DischargeVoltsList, DischargeVoltsLabel)
                        End If
                        If CurrentV > 4.0 Then
                            ERR("should be <= 4V", DischargeVoltsList, DischargeVoltsLabel)
                        End If
                        CurrentV = LoadLowVoltRestoreVal(EPNum)

                        If CurrentV < 2.5 Then
                            ERR("should be >= 2.5V", LowVoltRestoreList, LowVoltRestoreLabel)
                        End If
                        If CurrentV > 3.6 + 0.001 Then
                            ERR("should be <= 3.6V", LowVoltRestoreList, LowVoltRestoreLabel)
                        End If
                        If LoadLowVoltRestoreAVal(EPNum) = 0 Then
                            ERR("should not be zero", LowVoltRestoreAList, LowVoltRestoreALabel)
                        End If

                        If LoadTrickleOnlyVal(EPNum) = 1 Then
                            ERR("should be set to no", TrickleOnlyList, TrickleOnlyLabel)
                        End If
                        If LoadAutoTrickleVal(EPNum) = 1 Then
                            ERR("should be set to no", AutoTrickleList, AutoTrickleLabel)
                        End If
                        ' The maximum cell-detect voltage must lie from 4.3V to 5.01V.
                        CurrentV = LoadCellDetectMaxVVal(EPNum)
                        If CurrentV < 4.3 Then
                            ERR("should be >= 4.3V", CellDetectMaxVList, CellDetectMaxVLabel)
                        End If
                        If CurrentV > 5.01 Then
                            ERR("should be <= 5V", CellDetectMaxVList, CellDetectMaxVLabel)
                        End If
                        ' dv again holds the balance mode. The SafetyChgMax lower bound applies
                        ' only when OEMPassword is empty and the balance mode is above 0.
                        dv = LoadBalanceModeVal(EPNum)
                        CurrentV = LoadSafetyChgMaxVal(EPNum)
                        If OEMPassword = "" And CurrentV < 3.0 And dv > 0 Then
                            ERR("should be greater than 3 volts", SafetyChgMaxList, SafetyChgMaxLabel)
                        End If
                        If CurrentV > 3.9 + 0.001 Then
                            ERR("should be less than 3.9 volts", SafetyChgMaxList, SafetyChgMaxLabel)
                        End If
                        ' SafetyChgDiff must equal exactly 150, an exact Single comparison, so
                        ' 149.9 or 150.1 is flagged.
                        If LoadSafetyChgDiffVal(EPNum) <> 150.0 Then
                            ERR("should be 150mV", SafetyChgDiffList, SafetyChgDiffLabel)
                        End If
                        If dv > 2.0 Then
                            ERR("should be the one of the first 3 choices", BalanceModeList, BalanceModeLabel)
                        End If
                        ' Balance start volts must lie from 3.299V to 4.101V and may not exceed
                        ' the preset's charge volts. A start of 4.1 with charge volts of 4.0 is
                        ' flagged.
                        CurrentV = LoadBalanceStartVoltsVal(EPNum)
                        If CurrentV < 3.3 - 0.001 Then
                            ERR("should be >= 3.3 volts", BalanceStartVoltsList, BalanceStartVoltsLabel)
                        End If
                        If CurrentV > 4.1 + 0.001 Then
                            ERR("should be <= 4.1 volts", BalanceStartVoltsList, BalanceStartVoltsLabel)
                        End If
                        If CurrentV > LoadChargeVoltsVal(EPNum) Then
                            ERR("should be < CHARGE VOLTS", BalanceStartVoltsList, BalanceStartVoltsLabel)
                        End If

                        ' The balance set point must lie from -50 to 0, with no upper margin in
                        ' this arm.
                        CurrentV = LoadBalSetPointVal(EPNum)
                        If CurrentV < -50.0 Then
                            ERR("shoud be >= -50mV", BalSetPointList, BalSetPointLabel)
                        End If
                        If CurrentV > 0.0 Then
                            ERR("should be <= 0mV", BalSetPointList, BalSetPointLabel)

                        End If
                        dv = LoadBalDeadBandVal(EPNum)
                        If dv < 1.0 Then
                            ERR("should be > 1mV", BalDeadBandList, BalDeadBandLabel)

                        End If
                        If dv > 50.0 Then
                            ERR("should be less than 50mV", BalDeadBandList, BalDeadBandLabel)
                        End If
                        ' The set-point-to-dead-band ratio rule is the same as in the chemistry
                        ' 3/9 node branch: it must lie from 0.25 to 0.75, and the ratio is skipped
                        ' when the dead band is zero.
                        If dv <> 0 Then
                            dv = Math.Abs(CurrentV / dv)
                            If dv > (1 / 2 + 1 / 4) Or dv < (1 / 2 - 1 / 4) Then
                                ERR("should be about half of the Balance Dead Band", BalSetPointList, BalSetPointLabel)
                            End If
                        End If
                        ' The balance current limit must lie from 100 to 2000, and peak-detect
                        ' skip from 1 to 10 minutes.
                        CurrentV = LoadBalAmpsLimitVal(EPNum)
                        If CurrentV < 100.0 Then
                            ERR("should be > 100mA", BalAmpsLimitList, BalAmpsLimitLabel)
                        End If
                        If CurrentV > 2000.0 Then
                            ERR("should be <= 2A", BalAmpsLimitList, BalAmpsLimitLabel)
                        End If

                        CurrentV = LoadPeakDetSkipMinVal(EPNum)
                        If CurrentV < 1.0 Then
                            ERR("should be >= 1min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                        End If
                        If CurrentV > 10 Then
                            ERR("should be <= 10 min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                        End If
                        CurrentV = LoadTermModeVal(EPNum)
                        If CurrentV <> 1 And CurrentV <> 3 And CurrentV <> 4 Then
                            ERR("should be set to C/? or Reaches Charge Voltage", TermModeList, TermModeLabel)
                        End If

                        ' The charge timeout is capped at 8 only when OEMPassword is empty. With a
                        ' password set, any timeout passes in this arm.
                        If OEMPassword = "" And LoadChgTimeOutVal(EPNum) > 8 Then
                            ERR("should be <= 8 hours", ChgTimeOutList, ChgTimeOutLabel)
                        End If
                        If LoadErrorAmpsChangeVal(EPNum) <> 0 Then
                            ERR("should be set to No", ErrorAmpsChangeList, ErrorAmpsChangeLabel)
                        End If

                        '******************************************************************************************************************************************
                        '8***************************************************************************************************************************************
                        '******************************************************************************************************************************************
                    ElseIf FirstTimeInPreset = (LoadRequireNodesVal(EPNum) = 0) Then
                        ' RequireNodes 0 with an unmatched chemistry lands here, and the checks
                        ' below pin it to at most 2 cells.
                        If LoadPowerModeVal(EPNum) <> 1 Then
                            ERR("should be CCCV for Lithium", PowerModeList, PowerModeLabel)
                        End If
                        CurrentV = LoadCellOverVoltageVal(EPNum)
                        If CurrentV < 3.0 Or CurrentV > 4.35 Then
                            ERR("should be between 3V and 4.35V", CellOverVoltageList, CellOverVoltageLabel)
                        End If
                        ' Verify-cells minutes must lie from 1 to 5, and StopCellsChange must be
                        ' yes.
                        CurrentV = LoadVerifyCellsMinutesVal(EPNum)
                        If CurrentV < 1 Then
                            ERR("should be >= 1 minute", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                        End If
                        If CurrentV > 5 Then
                            ERR("should be <= 5 minutes", VerifyCellsMinutesList, VerifyCellsMinutesLabel)
                        End If
                        If LoadStopCellsChangeVal(EPNum) <> 1 Then
                            ERR("needs to be set to yes", StopCellsChangeList, StopCellsChangeLabel)
                        End If
                        If LoadTrickleCurrentVal(EPNum) <> 0 Then
                            ERR("should be set to zero", TrickleCurrentList, TrickleCurrentLabel)
                        End If
                        ' Unlike the chemistry 3/9 unbalanced branch, the screen-slot and
                        ' ZeroCharge rules here apply only when OEMPassword is an empty string.
                        If OEMPassword = "" And LoadScreenVal(EPNum, 0) <> 5 Then
                            ERR2("Unbalanced Lithium must show the CHEM  CHEM  CHEM in screen 1", Screen0HideList)
                        End If
                        If OEMPassword = "" And LoadScreenVal(EPNum, 1) <> 6 Then
                            ERR2("UnBalanced Lithium must show the Cell Count= 00S  in screen 2", Screen1HideList)
                        End If
                        If ScreensHaveMenu(EPNum, 9) = False And ScreensHaveMenu(EPNum, 3) = False Then
                            ERR2("Screen 00S Pack=00.000V or CHEM +0.00A 0000 is requried to be visible in the list", Screen0HideList)
                        End If
                        Call ScreenRemove(EPNum, 12)
                        Call CheckFuelErrors(EPNum)
                        If OEMPassword = "" And LoadZeroChargeVal(EPNum) = 1 Then
                            ERR("needs to be set to No", ZeroChargeList, ZeroChargeLabel)
                        End If
                        ' Cells and both unbalanced limits are each capped at 2, and the auto
                        ' limit may not exceed the manual one.
                        CurrentV = LoadCellsVal(EPNum)
                        Dim UnbalCellLimit As Single = LoadUnbalCellLimitVal(EPNum)
                        Dim UnbalAutoCellLimit As Single = LoadUnbalAutoCellLimitVal(EPNum)
                        If CurrentV > 2.0 Then
                            ERR("should be <= 2", CellsList, CellsLabel)
                        End If
                        If UnbalCellLimit > 2.0 Then
                            ERR("should be <= 2", UnbalCellLimitList, UnbalCellLimitLabel)
                        End If
                        If UnbalAutoCellLimit > 2.0 Then
                            ERR("should be <= 2", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                        End If
                        If UnbalAutoCellLimit > UnbalCellLimit Then
                            ERR("should be <= Unbal Cell Limit", UnbalAutoCellLimitList, UnbalAutoCellLimitLabel)
                        End If
                        ' The maximum auto rate is capped at 1, and the chosen auto rate must not
                        ' exceed either that maximum or 1 itself.
                        CurrentV = LoadMaxAutoChgRateVal(EPNum)
                        If CurrentV > 1.0 Then
                            ERR("should be <= 1C", MaxAutoChgRateList, MaxAutoChgRateLabel)
                        End If
                        If LoadAutoChgRateVal(EPNum) > CurrentV Then
                            ERR("should be set <= the Max Auto Charge Rate", ChargeAmpsList, ChargeAmpsLabel)
                        End If
                        If LoadAutoChgRateVal(EPNum) > 1 Then
                            ERR("should be set <= 1C", ChargeAmpsList, ChargeAmpsLabel)
                        End If
                        ' The next five limits apply only when UnbalCellLimit is not exactly 1.
                        ' With a limit of 2 and ChargeAmps of 2500 (mA), an error is raised, while
                        ' with a limit of 1 the same preset passes these checks.
                        If UnbalCellLimit <> 1 And LoadChargeAmpsVal(EPNum) > 2000.0 Then
                            ERR("should be <= 2A", ChargeAmpsList, ChargeAmpsLabel)
                        End If
                        If UnbalCellLimit <> 1 And LoadMaxAutoAmpsVal(EPNum) > 2.0 Then
                            ERR("should be <= 2A", MaxAutoAmpsList, MaxAutoAmpsLabel)
                        End If
                        If UnbalCellLimit <> 1 And LoadMaxAmpsVal(EPNum) > 2.0 Then
                            ERR("should be <= 2A", MaxAmpsList, MaxAmpsLabel)
                        End If
                        If UnbalCellLimit <> 1 And LoadChgTimeOutVal(EPNum) > 4 Then
                            ERR("should be <= 4 hours", ChgTimeOutList, ChgTimeOutLabel)
                        End If
                        If UnbalCellLimit <> 1 And LoadCVTimeoutMinVal(EPNum) <> 15 Then
                            ERR("should be set to 15 Min", CVTimeoutList, CVTimeoutLabel)
                        End If
                        ' cv keeps the charge voltage, 3V to 4.201V, for the cell-detect
                        ' comparison below.
                        cv = LoadChargeVoltsVal(EPNum)
                        If cv < 3.0 Then
                            ERR("should be >= 3V", ChargeVoltsList, ChargeVoltsLabel)
                        End If
                        If cv > 4.2 + 0.001 Then
                            ERR("should be <= 4.2V", ChargeVoltsList, ChargeVoltsLabel)
                        End If
                        ' Discharge volts must lie from 2.5V to 4.001V, and low-volt restore from
                        ' 2.5V to 3.601V with a nonzero restore current.
                        CurrentV = LoadDischargeVoltsVal(EPNum)
                        If CurrentV < 2.5 Then
                            ERR("should be >= 2.5V", DischargeVoltsList, DischargeVoltsLabel)
                        End If
                        If CurrentV > 4.0 + 0.001 Then
                            ERR("should be <= 4V", DischargeVoltsList, DischargeVoltsLabel)
                        End If
                        CurrentV = LoadLowVoltRestoreVal(EPNum)
                        If CurrentV < 2.5 Then
                            ERR("should be >= 2.5V", LowVoltRestoreList, LowVoltRestoreLabel)
                        End If
                        If CurrentV > 3.6 + 0.001 Then
                            ERR("should be <= 3.6V", LowVoltRestoreList, LowVoltRestoreLabel)
                        End If
                        If LoadLowVoltRestoreAVal(EPNum) = 0 Then
                            ERR("should not be zero", LowVoltRestoreAList, LowVoltRestoreALabel)
                        End If
                        If LoadTrickleOnlyVal(EPNum) = 1 Then
                            ERR("should be set to no", TrickleOnlyList, TrickleOnlyLabel)
                        End If
                        If LoadAutoTrickleVal(EPNum) = 1 Then
                            ERR("should be set to no", AutoTrickleList, AutoTrickleLabel)
                        End If
                        ' The maximum cell-detect voltage must lie from 4.3V to 5.001V, exceed cv,
                        ' and exceed a minimum that must itself be at least 3V.
                        CurrentV = LoadCellDetectMaxVVal(EPNum)
                        If CurrentV < 4.3 Then
                            ERR("should be >= 4.3V", CellDetectMaxVList, CellDetectMaxVLabel)
                        End If
                        If cv >= CurrentV Then
                            ERR("should be > the charge voltage", CellDetectMaxVList, CellDetectMaxVLabel)
                        End If
                        If CurrentV > 5.0 + 0.001 Then
                            ERR("should be <= 5V", CellDetectMaxVList, CellDetectMaxVLabel)
                        End If
                        DischargeMode = LoadCellDetectMinVVal(EPNum)
                        If DischargeMode < 3.0 Then
                            ERR("should be >= 3.0V", CellDetectMinVList, CellDetectMinVLabel)
                        End If
                        If CurrentV <= DischargeMode Then
                            ERR("should be > Min Cell Detect V", CellDetectMaxVList, CellDetectMaxVLabel)
                        End If
                        ' SafetyChgMax must be none, and peak-detect skip must lie from 1 to 10
                        ' minutes.
                        If LoadSafetyChgMaxVal(EPNum) <> 0 Then
                            ERR("should be set to none", SafetyChgMaxList, SafetyChgMaxLabel)
                        End If
                        CurrentV = LoadPeakDetSkipMinVal(EPNum)
                        If CurrentV < 1.0 Then
                            ERR("should be >= 1min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                        End If
                        If CurrentV > 10 Then
                            ERR("should be <= 10 min", PeakDetSkipMinList, PeakDetSkipMinLabel)
                        End If
                        ' Only termination modes 1, 3 or 4 pass. RequireChgVolts must be no, and
                        ' CV termination index 0 is rejected.
                        CurrentV = LoadTermModeVal(EPNum)
                        If CurrentV <> 1 And CurrentV <> 3 And CurrentV <> 4 Then
                            ERR("should be set to C/? or Reaches Charge Voltage", TermModeList, TermModeLabel)
                        End If
                        If LoadRequireChgVoltsVal(EPNum) <> 0 Then
                            ERR("should be set to no", RequireChgVoltsList, RequireChgVoltsLabel)
                        End If
                        If LoadCVTerminationVal(EPNum) = 0 Then
                            ERR("should not be set at 1/20C", CVTerminationList, CVTerminationLabel)
                        End If
                        If LoadErrorAmpsChangeVal(EPNum) <> 0 Then
                            ERR("should be set to No", ErrorAmpsChangeList, ErrorAmpsChangeLabel)
                        End If
                        ' Auto-detect maximum volts must lie from 4.3V to 5V and stay strictly
                        ' above the reloaded charge voltage.
                        CurrentV = LoadAutoDetectMaxVVal(EPNum)
                        If CurrentV < 4.3 Then
                            ERR("should be >= 4.3V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                        End If
                        If CurrentV > 5.0 Then
                            ERR("should be <= 5V", AutoDetectMaxVList, AutoDetectMaxVLabel)
                        End If
                        If LoadChargeVoltsVal(EPNum) >= CurrentV Then
                            ERR("should be > the charge voltage", AutoDetectMaxVList, AutoDetectMaxVLabel)
                        End If
                    Else
                        ' This is reached only when the chemistry matched no earlier branch and
                        ' RequireNodes is neither 0 nor 1.
                        ERR(" Unknown", ChemistryList, ChemistryLabel)
                    End If
                End If
                '*********************************************************************************************
                '*********************************************************************************************
                '*********************************************************************************************
                If ERRCnt = 0 Then
                    Call SaveVersion(Format(1.0F, VersionFormat), EPNum, False)
                    Call SaveValidated(EPNum, True)
                Else
                    PresetCount += ERRCnt
                    Call SaveValidated(EPNum, False)
                End If
            End If
        Next
        ' The footer is appended only when at least one error was counted, so a clean pass leaves
        ' ERRText without it.
        If PresetCount > 0 Then
            ERRText = ERRText & vbCrLf & "-----------------------------------------------------" & vbCrLf
            ERRText = ERRText & vbCrLf & "Double Click on the error to jump to the Preset Property page"
            ERRText = ERRText & vbCrLf & "Hint:  Some voltage menus might not show every 1mV choice.  Pick the closest value."
        End If
        ' The caption and ErrorBox follow the error total. Only a total of zero clears
        ' PresetErrors, and 1 is special-cased only so the caption reads "1 Error" in the
        ' singular.
        Select Case PresetCount
            Case 0
                PresetErrors = False
                ErrorBox.Text = vbCrLf & "No Preset Errors Found"
                ERRLine += 1
                TabErrors.Text = "No Errors"
            Case 1
                ErrorBox.Text = ERRText
                TabErrors.Text = "1 Error"
            Case Else
                ErrorBox.Text = ERRText
                TabErrors.Text = Format(PresetCount, "0") & " Errors"
        End Select
        StopWatch.Stop()
        ' Msg is filled in both arms of the CheckAll test, so this log line with the elapsed
        ' milliseconds is written on every call.
        If Msg <> "" Then
            WriteLogBox(Msg & "  " & StopWatch.ElapsedMilliseconds.ToString() & "mS")
        End If
    End Sub
#End Region
End Class
