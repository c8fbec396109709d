' Refreshes the main viewer for the unit indexed by SlaveNum by reading that unit's per-unit
' arrays (mode, start mode, cell and pack voltages, currents, bypass PWM, preset index, error
' code) and writing label text and visibility. The steps run top to bottom: start mode, current
' totals, firmware, cycle count, power and regen state, watts, cell rows, milliohms, fuel, pack
' sum, preset name, mAh, set and actual current, and finally status. Most choices use Select Case
' True, where the first Case that evaluates True wins. The local CH1CELLS1, set inside the
' cell-voltage block, decides at the end how many of the eight cell rows stay visible. Besides the
' labels, the method also writes shared state: VoltsSum, WaitForPreset, OutputLineMode,
' NewCycleNumber, FirmVersion and the loaded flags for presets and options.
Option Strict Off
Option Explicit On

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called with the index of the unit to show. Every array it reads is indexed by SlaveNum, and
    ''' most preset values are looked up through Preset(SlaveNum).
    ''' </summary>
    Private Sub UpdateMasterViewer(ByVal SlaveNum As Short)


        ' Because the flag is always True, each "Case SimpleOUTPUT = (test)" below reduces to
        ' "Case test". The other Boolean flags in this method work the same way.
        Dim SimpleOUTPUT As Boolean
        ' Number of cell rows to show. It starts at 1 and each branch of the cell-voltage block
        ' may overwrite it. It is applied to the row visibility at the end of the method.
        Dim CH1CELLS1 As Short = 1

        SimpleOUTPUT = True

        Select Case True

            Case SimpleOUTPUT = (StartMode(SlaveNum) = 0)
                StartModeOUT.Text = "Charge Only"

            Case SimpleOUTPUT = (StartMode(SlaveNum) = 1)
                StartModeOUT.Text = "Discharge Only"

            Case SimpleOUTPUT = (StartMode(SlaveNum) = 2)
                StartModeOUT.Text = "Monitor"

            Case SimpleOUTPUT = (StartMode(SlaveNum) = 3)
                StartModeOUT.Text = "Cycle"

            Case SimpleOUTPUT
                ' Reached for any StartMode other than 0 to 3. For example, a value of 5 shows
                ' "Unknown 5".
                StartModeOUT.Text = "Unknown " & Format(StartMode(SlaveNum), "0")

        End Select


        ' The multiplier counts this unit plus CountSlaves(). With two slaves and a list value
        ' that RVal reads as 10.4, rounding gives 10 and the label reads "x3 = 30 A". Math.Round
        ' with 0 digits rounds halves to even, so 10.5 becomes 10.
        TotalBatteryCLimitOUT.Text = "x" & Format(CountSlaves() + 1, "0") & " = " & Format(System.Math.Round(RVal(BatteryCLimitList.Text), 0) * (CountSlaves() + 1), "0") & " A"
        TotalRegenMaxAmpsOUT.Text = "x" & Format(CountSlaves() + 1, "0") & " = " & Format(System.Math.Round(RVal(RegenMaxAmpsList.Text), 0) * (CountSlaves() + 1), "0") & " A"
        TotalCLimitOUT.Text = "x" & Format(CountSlaves() + 1, "0") & " = " & Format(System.Math.Round(RVal(SupplyCLimitList.Text), 0) * (CountSlaves() + 1), "0") & " A"

        ' NodeChargingOUT text changes only for modes 6 and 8. In any other mode it keeps its last
        ' text, and its visibility is set separately from NodeCurrent further down.
        If Mode(SlaveNum) = 6 Then NodeChargingOUT.Text = "Node Only Charging"
        If Mode(SlaveNum) = 8 Then NodeChargingOUT.Text = "Node Only Discharging"

        TimerOUT.Text = TimerText(ChargeSEC(SlaveNum))

        ' FirmVersion holds hundredths, so 215 displays as "V2.15". Zero shows the dashed
        ' placeholder, and the no-data branch near the end of this method sets it to zero.
        If FirmVersion = 0 Then
            FirmwareOUT.Text = "Installed Firmware is V-.--"
        Else
            FirmwareOUT.Text = "Installed Firmware is V" & Format(FirmVersion / 100, "0.00")
        End If
        GreetingVersion.Text = Format(FirmVersion / 100, VersionFormat)

        ReducedAmps.Visible = SafetyChg(SlaveNum)

        ' Read once here, but the same lookup is repeated below for the clamp and the "of N" text.
        Dim LoadCyclesValData As Short = LoadCyclesVal(Preset(SlaveNum))


        Dim AddOne As Short
        Dim cyclemarker As Boolean = True


        Select Case True

            ' Any start mode other than cycle shows "None", whatever the cycle settings are.
            Case cyclemarker = Not (StartMode(SlaveNum) = 3)
                CyclesMOUT.Text = "None"

            ' When the preset's cycle value is 7, only the raw completed count is shown, with no
            ' "of N".
            Case cyclemarker = (LoadCyclesValData = 7)
                CyclesMOUT.Text = Format(CycleCNT(SlaveNum), "0")

            ' Shows the cycle in progress as completed count + 1, capped at the total. With 3
            ' cycles, CycleCNT 1 shows "2 of 3", and CycleCNT 3 gives AddOne 4, which equals 3 +
            ' 1, so it is pulled back to "3 of 3".
            Case cyclemarker
                AddOne = CycleCNT(SlaveNum) + 1
                If AddOne = LoadCyclesVal(Preset(SlaveNum)) + 1 Then AddOne = AddOne - 1
                CyclesMOUT.Text = Format(AddOne, "0") & " of " & Format(LoadCyclesVal(Preset(SlaveNum)), "0")
        End Select

        NodeChargingOUT.Visible = NodeCurrent(SlaveNum)


        PowerStatusMOUT.Text = PowerStatus(SlaveNum)
        ' The failure text comes from PrintRFailReason. The label is hidden again as soon as the
        ' flag clears.
        If RegenDschFailed(SlaveNum) Then
            RegenDschFailedMOUT.Text = PrintRFailReason(RFailReason(SlaveNum))
            RegenDschFailedMOUT.Visible = True
        Else
            RegenDschFailedMOUT.Visible = False
        End If

        SupplyMOUT.Text = Format(SupplyVolts(SlaveNum), "0.00") & " V  @  " & Format(SupplyAmps(SlaveNum), "0.0") & " A"

        ' Power is the pack voltage plus both lead drops, multiplied by the absolute average
        ' current. With nodes, the pack voltage is the sum of the eight cell readings; without
        ' nodes it is BattPosVolts. For example, 16.8 V of cells plus 0.1 V and 0.1 V drops at -2
        ' A gives 17.0 × 2 = 34 W passed to PrintWatts.
        Dim wattoutput As Boolean = True

        Select Case True

            Case wattoutput = ((Mode(SlaveNum) = 6 Or Mode(SlaveNum) = 7) And UseNodes(SlaveNum))
                WattsMOUT.Text = PrintWatts((B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                SupplyWattsMLabel.Text = "Output ="

            Case wattoutput = ((Mode(SlaveNum) = 6 Or Mode(SlaveNum) = 7) And Not UseNodes(SlaveNum))
                WattsMOUT.Text = PrintWatts((BattPosVolts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                SupplyWattsMLabel.Text = "Output ="

            ' In mode 8 the caption depends on RegenEnable; in modes 6 and 7 it always reads
            ' "Output =".
            Case wattoutput = (Mode(SlaveNum) = 8 And UseNodes(SlaveNum))
                WattsMOUT.Text = PrintWatts((B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                If RegenEnable(SlaveNum) Then
                    SupplyWattsMLabel.Text = "Regen. Disch. ="
                Else
                    SupplyWattsMLabel.Text = "Discharge ="
                End If

            Case wattoutput = (Mode(SlaveNum) = 8 And Not UseNodes(SlaveNum))
                WattsMOUT.Text = PrintWatts((BattPosVolts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                If RegenEnable(SlaveNum) Then
                    SupplyWattsMLabel.Text = "Regen. Disch. ="
                Else
                    SupplyWattsMLabel.Text = "Discharge ="
                End If

            ' Any other mode shows zero watts but leaves SupplyWattsMLabel with its previous
            ' caption.
            Case wattoutput
                WattsMOUT.Text = "0.0 Watts"

        End Select


        ' The branches are tried in order, so the chemistry checks beat the display options, and
        ' bypass percent beats balance current, which beats charge current. Only the last branch
        ' shows plain cell voltages.
        Dim voltoutput As Boolean = True


        Select Case True
            ' Chemistries 6 and 7 use the first two rows for the average cell voltage and the
            ' fallback voltage in millivolts, so 0.0123 V shows as "12.3mV". Setting two rows
            ' hides the rest.
            Case voltoutput = (LoadChemistryVal(Preset(SlaveNum)) = 6 Or LoadChemistryVal(Preset(SlaveNum)) = 7)
                Batt1MLabel.Text = "Avg. Cell ="
                If Show4Decimals.Checked Then
                    Battery1MOUT.Text = Format((MaxCellVolts(SlaveNum)), "0.0000V")
                Else
                    Battery1MOUT.Text = Format((MaxCellVolts(SlaveNum)), "0.000V")
                End If

                Batt2MLabel.Text = "Fallback V. ="
                Battery2MOUT.Text = Format(((FallBackVolts(SlaveNum) * 1000)), "0.0mV")
                VoltsMHeader.Visible = False
                BypassMHeader.Visible = False
                CH1CELLS1 = 2


            ' Chemistry 11 sets the row count to -1. The zero check at the end leaves -1
            ' unchanged, so every cell and mOhm row is hidden, and the labels here are not
            ' touched.
            Case voltoutput = (LoadChemistryVal(Preset(SlaveNum)) = 11)
                CH1CELLS1 = -1

            ' Without nodes and with individual cells not requested, only the average row is
            ' shown. Batt2MLabel is given text but stays hidden because the row count is 1.
            Case voltoutput = (Not UseNodes(SlaveNum) And Not ShowCells.Checked)
                Batt1MLabel.Text = "Avg. Cell ="
                Batt2MLabel.Text = "Cell 2 ="

                If Show4Decimals.Checked Then
                    Battery1MOUT.Text = Format((MaxCellVolts(SlaveNum)), "0.0000V")
                Else
                    Battery1MOUT.Text = Format((MaxCellVolts(SlaveNum)), "0.000V")
                End If
                VoltsMHeader.Visible = False
                BypassMHeader.Visible = False
                CH1CELLS1 = 1


            ' Bypass PWM is read on a 0–32 scale and shown as 0–99 %. For example, PWM 32 gives 99
            ' % and PWM 8 gives 24.75, formatted as whole percent.
            Case voltoutput = ShowBypassPercent.Checked
                Batt1MLabel.Text = "Cell 1 ="
                Batt2MLabel.Text = "Cell 2 ="
                Battery1MOUT.Text = PrintCell(B1Volts(SlaveNum)) & "V  " & PAD(Format((BP1PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery2MOUT.Text = PrintCell(B2Volts(SlaveNum)) & "V  " & PAD(Format((BP2PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery3MOUT.Text = PrintCell(B3Volts(SlaveNum)) & "V  " & PAD(Format((BP3PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery4MOUT.Text = PrintCell(B4Volts(SlaveNum)) & "V  " & PAD(Format((BP4PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery5MOUT.Text = PrintCell(B5Volts(SlaveNum)) & "V  " & PAD(Format((BP5PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery6MOUT.Text = PrintCell(B6Volts(SlaveNum)) & "V  " & PAD(Format((BP6PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery7MOUT.Text = PrintCell(B7Volts(SlaveNum)) & "V  " & PAD(Format((BP7PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery8MOUT.Text = PrintCell(B8Volts(SlaveNum)) & "V  " & PAD(Format((BP8PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                VoltsMHeader.Visible = True
                BypassMHeader.Visible = True
                CH1CELLS1 = CH1CELLS(SlaveNum)


            ' Bypass PWM converted to milliamps at 1000 mA per 32 steps. For example, PWM 8 gives
            ' 250 mA and PWM 32 gives 1000 mA.
            Case voltoutput = ShowBalanceCurrent.Checked
                Batt1MLabel.Text = "Cell 1 ="
                Batt2MLabel.Text = "Cell 2 ="
                Battery1MOUT.Text = PrintCell(B1Volts(SlaveNum)) & "V  " & PAD(Format(((BP1PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                Battery2MOUT.Text = PrintCell(B2Volts(SlaveNum)) & "V  " & PAD(Format(((BP2PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                Battery3MOUT.Text = PrintCell(B3Volts(SlaveNum)) & "V  " & PAD(Format(((BP3PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                Battery4MOUT.Text = PrintCell(B4Volts(SlaveNum)) & "V  " & PAD(Format(((BP4PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                Battery5MOUT.Text = PrintCell(B5Volts(SlaveNum)) & "V  " & PAD(Format(((BP5PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                Battery6MOUT.Text = PrintCell(B6Volts(SlaveNum)) & "V  " & PAD(Format(((BP6PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                Battery7MOUT.Text = PrintCell(B7Volts(SlaveNum)) & "V  " & PAD(Format(((BP7PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                Battery8MOUT.Text = PrintCell(B8Volts(SlaveNum)) & "V  " & PAD(Format(((BP8PWM(SlaveNum) * 1.0F * 1000) / 32), "0"), 3) & "mA"
                VoltsMHeader.Visible = True
                BypassMHeader.Visible = True
                CH1CELLS1 = CH1CELLS(SlaveNum)

            ' Cell current is the absolute pack current minus that cell's bypass current (PWM / 32
            ' A). For example, 2.00 A with PWM 8 gives 2.00 - 0.25 = "1.75A".
            Case voltoutput = ShowChargeCurrent.Checked
                Batt1MLabel.Text = "Cell 1 ="
                Batt2MLabel.Text = "Cell 2 ="
                Battery1MOUT.Text = PrintCell(B1Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP1PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                Battery2MOUT.Text = PrintCell(B2Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP2PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                Battery3MOUT.Text = PrintCell(B3Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP3PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                Battery4MOUT.Text = PrintCell(B4Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP4PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                Battery5MOUT.Text = PrintCell(B5Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP5PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                Battery6MOUT.Text = PrintCell(B6Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP6PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                Battery7MOUT.Text = PrintCell(B7Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP7PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                Battery8MOUT.Text = PrintCell(B8Volts(SlaveNum)) & "V  " & Format(System.Math.Abs(AvgAmps(SlaveNum)) - (BP8PWM(SlaveNum) * 1.0F / 32), "0.00") & "A"
                VoltsMHeader.Visible = True
                BypassMHeader.Visible = True
                CH1CELLS1 = CH1CELLS(SlaveNum)

            Case voltoutput
                Batt1MLabel.Text = "Cell 1 ="
                Batt2MLabel.Text = "Cell 2 ="
                Battery1MOUT.Text = Format((B1Volts(SlaveNum)), "0.000") & "V"
                Battery2MOUT.Text = Format((B2Volts(SlaveNum)), "0.000") & "V"
                Battery3MOUT.Text = Format((B3Volts(SlaveNum)), "0.000") & "V"
                Battery4MOUT.Text = Format((B4Volts(SlaveNum)), "0.000") & "V"
                Battery5MOUT.Text = Format((B5Volts(SlaveNum)), "0.000") & "V"
                Battery6MOUT.Text = Format((B6Volts(SlaveNum)), "0.000") & "V"
                Battery7MOUT.Text = Format((B7Volts(SlaveNum)), "0.000") & "V"
                Battery8MOUT.Text = Format((B8Volts(SlaveNum)), "0.000") & "V"

                VoltsMHeader.Visible = True
                BypassMHeader.Visible = True
                CH1CELLS1 = CH1CELLS(SlaveNum)

        End Select

        ' NodeCurrent takes priority over ShowVR. Both placeholder branches differ only in the
        ' note shown in mOhmBox.
        If NodeCurrent(SlaveNum) Then
            mOhm1MOUT.Text = "-.- mΩ"
            mOhm2MOUT.Text = "-.- mΩ"
            mOhm3MOUT.Text = "-.- mΩ"
            mOhm4MOUT.Text = "-.- mΩ"
            mOhm5MOUT.Text = "-.- mΩ"
            mOhm6MOUT.Text = "-.- mΩ"
            mOhm7MOUT.Text = "-.- mΩ"
            mOhm8MOUT.Text = "-.- mΩ"
            mOhmBox.Text = "NOTE:  Milliohms can only be read with 4 point measurement using the balance connector and the battery power connector."
            VROffsetOUT.Text = "-.- mΩ"

        ElseIf ShowVR(SlaveNum) Then
            mOhm1MOUT.Text = Format((mOhm1(SlaveNum)), "0.0") & " mΩ"
            mOhm2MOUT.Text = Format((mOhm2(SlaveNum)), "0.0") & " mΩ"
            mOhm3MOUT.Text = Format((mOhm3(SlaveNum)), "0.0") & " mΩ"
            mOhm4MOUT.Text = Format((mOhm4(SlaveNum)), "0.0") & " mΩ"
            mOhm5MOUT.Text = Format((mOhm5(SlaveNum)), "0.0") & " mΩ"
            mOhm6MOUT.Text = Format((mOhm6(SlaveNum)), "0.0") & " mΩ"
            mOhm7MOUT.Text = Format((mOhm7(SlaveNum)), "0.0") & " mΩ"
            mOhm8MOUT.Text = Format((mOhm8(SlaveNum)), "0.0") & " mΩ"
            mOhmBox.Text = ""
            ' The offset row is VROffset divided by VRAmps, shown with one decimal place.
            VROffsetOUT.Text = Format((VROffset(SlaveNum) / VRAmps(SlaveNum)), "0.0") & " mΩ"

        Else
            mOhm1MOUT.Text = "-.- mΩ"
            mOhm2MOUT.Text = "-.- mΩ"
            mOhm3MOUT.Text = "-.- mΩ"
            mOhm4MOUT.Text = "-.- mΩ"
            mOhm5MOUT.Text = "-.- mΩ"
            mOhm6MOUT.Text = "-.- mΩ"
            mOhm7MOUT.Text = "-.- mΩ"
            mOhm8MOUT.Text = "-.- mΩ"
            mOhmBox.Text = "NOTE:  It takes 3 min to caclulate mOhms.  Milliohms can only be measured on packs charged from below 75%."
            VROffsetOUT.Text = "-.- mΩ"
        End If


        If LoadUseFuelVal(Preset(SlaveNum)) = 0 Then
            Fuel1MLabel.Visible = False
            Fuel1MOUT.Visible = False

        Else
            Fuel1MLabel.Visible = True
            Fuel1MOUT.Visible = True

            ' Fuel116 is in tenths of a percent and Int drops the fraction, so 875 shows "87 %".
            ' Any negative value shows the dashed placeholder.
            If Fuel116(SlaveNum) >= 0 Then
                Fuel1MOUT.Text = Format(Int(Fuel116(SlaveNum) / 10), "0") & " %"
            Else
                Fuel1MOUT.Text = " --- %"
            End If

        End If

        ' Stored into the shared VoltsSum array on every call, whatever the mode, for use outside
        ' this method. The same sum is recomputed below for the pack text.
        VoltsSum(SlaveNum) = B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum)

        Dim PackSUMOUTPUT As String = ""

        ' Mode 0 always shows 0.000V. Otherwise the sum of cells is used when nodes are in use,
        ' else the averaged pack voltage.
        Select Case True
            Case (Mode(SlaveNum) = 0)
                PackSUMOUTPUT = Format(0, "0.000V")

            Case UseNodes(SlaveNum)
                PackSUMOUTPUT = Format((B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum)), "0.000") & " V"

            Case Else
                PackSUMOUTPUT = Format((BattPosAvgVolts(SlaveNum)), "0.000V")

        End Select

        Dim cellVerifyOUTPUT As Boolean = True

        ' The first Case has an empty body on purpose. For chemistries 6 and 7 with a preset cell
        ' value of 0, nothing is appended. Every other case appends the cell count, for example
        ' "4S", plus "Verified" when it has been confirmed. This uses CH1CELLS(SlaveNum), not the
        ' local row count.
        Select Case True
            Case cellVerifyOUTPUT = ((LoadChemistryVal(Preset(SlaveNum)) = 6 Or LoadChemistryVal(Preset(SlaveNum)) = 7) And (LoadCellsVal(Preset(SlaveNum)) = 0))

            Case cellVerifyOUTPUT
                PackSUMOUTPUT = PackSUMOUTPUT & "  " & Format(CH1CELLS(SlaveNum), "0S")
                If CellCountVerified(SlaveNum) Then PackSUMOUTPUT = PackSUMOUTPUT & "  Verified"
        End Select

        PackSumMOUT.Text = PackSUMOUTPUT

        ' While SkipPresetUpdateCNT is above zero, the preset lines keep their old text. A preset
        ' index outside 1..TotalPresets blanks both lines. Only a good preset shows its name and
        ' clears the shared WaitForPreset flag.
        Select Case True
            Case SkipPresetUpdateCNT > 0
            Case Preset(SlaveNum) <= 0 Or Preset(SlaveNum) > TotalPresets
                CurrentPresetOUTL1.Text = ""
                CurrentPresetOUTL2.Text = ""
            Case Not PresetGood(SlaveNum)
                CurrentPresetOUTL1.Text = "  EMPTY PRESET"
                CurrentPresetOUTL2.Text = ""
            Case Else
                CurrentPresetOUTL1.Text = RemoveSpaces(PresetChem4(Preset(SlaveNum)) & PresetNameL1Text(Preset(SlaveNum)))
                CurrentPresetOUTL2.Text = PresetNameL2AutoTextRAM(Preset(SlaveNum))
                WaitForPreset = False
        End Select


        ' With parallel packs, the per-pack figure is followed by the total. For example, 1200 mAh
        ' with 3 packs passes 3600 to PrintmAh after "3P=".
        If Packs(SlaveNum) <= 1 Then
            AhInMOUT.Text = PrintmAh(AHSUMIN(SlaveNum)) & " mAh"
            AhOutMOUT.Text = PrintmAh(AHSUMOUT(SlaveNum)) & " mAh"
        Else
            AhInMOUT.Text = PrintmAh(AHSUMIN(SlaveNum)) & "  " & Format(Packs(SlaveNum), "0") & "P=" & PrintmAh(AHSUMIN(SlaveNum) * Packs(SlaveNum)) & " mAh"
            AhOutMOUT.Text = PrintmAh(AHSUMOUT(SlaveNum)) & "  " & Format(Packs(SlaveNum), "0") & "P=" & PrintmAh(AHSUMOUT(SlaveNum) * Packs(SlaveNum)) & " mAh"
        End If

        Dim WattsOutput As Boolean = True

        Select Case True
            ' In charge modes, once constant-voltage has started the target voltage is shown
            ' instead of the set current. In cold weather the cold-weather offset is subtracted
            ' from the charge voltage first. Other modes show the set current without the C.C.
            ' suffix.
            Case WattsOutput = (Mode(SlaveNum) = 6 Or Mode(SlaveNum) = 7)
                If CVStarted(SlaveNum) Then
                    If ColdWeather(SlaveNum) Then
                        SetAmpsMOUT.Text = Format((LoadChargeVoltsVal(Preset(SlaveNum)) - LoadColdWeatherVoltsVal(Preset(SlaveNum))), "0.000") & "V  (C.V.)"
                    Else
                        SetAmpsMOUT.Text = Format((LoadChargeVoltsVal(Preset(SlaveNum))), "0.000") & "V  (C.V.)"
                    End If
                Else
                    If Packs(SlaveNum) <= 1 Then
                        SetAmpsMOUT.Text = PrintAmps(SetAmps(SlaveNum)) & "  (C.C.)"
                    Else
                        SetAmpsMOUT.Text = Format(Packs(SlaveNum), "0") & "P=" & PrintAmps(SetAmps(SlaveNum)) & "  (C.C.)"
                    End If
                End If

            Case WattsOutput
                If Packs(SlaveNum) <= 1 Then
                    SetAmpsMOUT.Text = PrintAmps(SetAmps(SlaveNum))
                Else
                    SetAmpsMOUT.Text = Format(Packs(SlaveNum), "0") & "P=" & PrintAmps(SetAmps(SlaveNum))
                End If
        End Select


        ' With parallel packs, the current per pack is shown first. For example, 6 A over 3 packs
        ' gives 2 A, then "3P=" and the full 6 A.
        If Packs(SlaveNum) <= 1 Then
            CurrentMOUT.Text = PrintAmps(AvgAmps(SlaveNum))
        Else
            CurrentMOUT.Text = PrintAmps(AvgAmps(SlaveNum) / Packs(SlaveNum)) & "  " & Format(Packs(SlaveNum), "0") & "P=" & PrintAmps(AvgAmps(SlaveNum))
        End If


        If DschEnable(SlaveNum) Then
            CurrentMLabel.Text = "Dsch. Current ="
        Else
            CurrentMLabel.Text = "Current ="
        End If

        ' BringToFront keeps the indicator drawn above any control it overlaps.
        If ColdWeather(SlaveNum) Then
            ColdWeatherOUT.Visible = True
            ColdWeatherOUT.BringToFront()
        Else
            ColdWeatherOUT.Visible = False
        End If

        ' Every branch sets both Status and the short OutputLineMode string. A nonzero error code
        ' with the core-dump option checked overrides the no-data and mode messages.
        Select Case True
            Case SubmitWin.ShowCoreDump.Checked And (ErrorCode(SlaveNum) <> 0)
                Status.Text = "SAFETY CODE " & Format(ErrorCode(SlaveNum), "0") & ":  " & ErrorTXT(ErrorCode(SlaveNum), SlaveNum)
                OutputLineMode = "Er(" & Format(ErrorCode(SlaveNum), "0") & ")"

            ' When the no-data counter passes its limit, FirmVersion is zeroed, so the firmware
            ' label shows the dashed version on the next call. When the unit is idle or finished,
            ' the preset and options loaded flags are also cleared, unless the changed flag for
            ' each is set.
            Case NoDataCNT > NoDataMAX
                Status.Text = "No Data from " & Title
                OutputLineMode = "NoData"
                FirmVersion = 0
                If Mode(SlaveNum) = 0 Or CDComplete(SlaveNum) Then
                    If PresetsChanged = False Then PresetsLoaded = False
                    If OptionsChanged = False Then OptionsLoaded = False
                    PopulateLoadedPresets = False
                End If

            Case Mode(SlaveNum) = 0
                Status.Text = "Waiting to Start"
                OutputLineMode = "Waiting"
                ' Reaching mode 0 sets NewCycleNumber in the shared state.
                NewCycleNumber = True

            Case Mode(SlaveNum) = 1
                Status.Text = "Detecting Cells"
                OutputLineMode = "D.Cells"

            Case Mode(SlaveNum) = 2
                Status.Text = "Ch1 Startup"
                OutputLineMode = "Ch1St."

            Case Mode(SlaveNum) = 3
                Status.Text = "Ch1/2 Startup"
                OutputLineMode = "Ch1/2S."

            ' Inside each charge and discharge mode, completion is checked first, so "Done"
            ' outranks the sub-states.
            Case Mode(SlaveNum) = 6

                Select Case True
                    Case CDComplete(SlaveNum)
                        Status.Text = "Charge Complete"
                        OutputLineMode = "Done"

                    Case ReduceAmps(SlaveNum)
                        Status.Text = "Low Voltage Restore"
                        OutputLineMode = "L.V.R."

                    Case Else
                        Status.Text = "Charging"
                        OutputLineMode = EndDischarge0Str

                End Select

            Case Mode(SlaveNum) = 7

                Select Case True
                    Case CDComplete(SlaveNum)
                        Status.Text = "Charge Complete"
                        OutputLineMode = "Done"

                    Case LoadChemistryVal(Preset(SlaveNum)) = 8
                        Status.Text = "Finishing"
                        OutputLineMode = "Finishing"

                    Case Else
                        Status.Text = "Trickle Charge"
                        OutputLineMode = "Trickle"

                End Select

            Case Mode(SlaveNum) = 8
                Select Case True
                    Case CDComplete(SlaveNum)
                        Status.Text = "Discharge Complete"
                        OutputLineMode = "Done"
                    Case Not RegenEnable(SlaveNum)
                        Status.Text = "Internal Discharge"
                        OutputLineMode = "Dsch"
                    ' Covers every case the two branches above leave, so mode 8 always sets a
                    ' status.
                    Case RegenEnable(SlaveNum)
                        Status.Text = "Regenerative Discharge"
                        OutputLineMode = "RDch"
                End Select

            Case Mode(SlaveNum) = 9
                Status.Text = "Monitoring Cells"
                OutputLineMode = "Mon."

            Case Mode(SlaveNum) = 11
                ' Remaining cool-down seconds are the preset cool-down time minus ChargeSEC. For
                ' example, 60 - 45 shows "15 Sec Remain".
                Dim cooldowntimeremain As Short = CShort(LoadCoolDownVal(Preset(SlaveNum)) - ChargeSEC(SlaveNum))
                Status.Text = "Cool Down  (" & Format(cooldowntimeremain, "0") & " Sec Remain)"
                OutputLineMode = "Cool"

            Case Mode(SlaveNum) = 10
                Status.Text = "Wait for Button Press"
                OutputLineMode = "Wait"

            ' SLAVE_MODE is compared after all the numeric modes above it, so an earlier matching
            ' number would win.
            Case Mode(SlaveNum) = SLAVE_MODE
                Status.Text = "Slave Mode"
                OutputLineMode = "Slave"

            Case Mode(SlaveNum) = 99
                Status.Text = "SAFETY CODE " & Format(ErrorCode(SlaveNum), "0") & ":  " & ErrorTXT(ErrorCode(SlaveNum), SlaveNum)
                OutputLineMode = "Er(" & Format(ErrorCode(SlaveNum), "0") & ")"

            Case Else
                Status.Text = "UNKNOWN MODE " & Format(Mode(SlaveNum), "0")
                OutputLineMode = "UNKNOWN"

        End Select

        ' Shows the raw mode number, with the error code appended in mode 99.
        ModeOUT.Text = Format(Mode(SlaveNum), "0")
        If Mode(SlaveNum) = 99 Then ModeOUT.Text = ModeOUT.Text & " Er(" & Format(ErrorCode(SlaveNum), "0") & ")"

        ' A count of 0 is raised to 1 so the first row stays visible. The -1 from chemistry 11
        ' hides every row, and any count of 8 or more shows all eight. The same count drives the
        ' cell labels, cell values, mOhm labels and mOhm values.
        If CH1CELLS1 = 0 Then CH1CELLS1 = 1
        Batt1MLabel.Visible = (CH1CELLS1 >= 1)
        Batt2MLabel.Visible = (CH1CELLS1 >= 2)
        Batt3MLabel.Visible = (CH1CELLS1 >= 3)
        Batt4MLabel.Visible = (CH1CELLS1 >= 4)
        Batt5MLabel.Visible = (CH1CELLS1 >= 5)
        Batt6MLabel.Visible = (CH1CELLS1 >= 6)
        Batt7MLabel.Visible = (CH1CELLS1 >= 7)
        Batt8MLabel.Visible = (CH1CELLS1 >= 8)

        Battery1MOUT.Visible = (CH1CELLS1 >= 1)
        Battery2MOUT.Visible = (CH1CELLS1 >= 2)
        Battery3MOUT.Visible = (CH1CELLS1 >= 3)
        Battery4MOUT.Visible = (CH1CELLS1 >= 4)
        Battery5MOUT.Visible = (CH1CELLS1 >= 5)
        Battery6MOUT.Visible = (CH1CELLS1 >= 6)
        Battery7MOUT.Visible = (CH1CELLS1 >= 7)
        Battery8MOUT.Visible = (CH1CELLS1 >= 8)

        mOhm1MLabel.Visible = (CH1CELLS1 >= 1)
        mOhm2MLabel.Visible = (CH1CELLS1 >= 2)
        mOhm3MLabel.Visible = (CH1CELLS1 >= 3)
        mOhm4MLabel.Visible = (CH1CELLS1 >= 4)
        mOhm5MLabel.Visible = (CH1CELLS1 >= 5)
        mOhm6MLabel.Visible = (CH1CELLS1 >= 6)
        mOhm7MLabel.Visible = (CH1CELLS1 >= 7)
        mOhm8MLabel.Visible = (CH1CELLS1 >= 8)

        mOhm1MOUT.Visible = (CH1CELLS1 >= 1)
        mOhm2MOUT.Visible = (CH1CELLS1 >= 2)
        mOhm3MOUT.Visible = (CH1CELLS1 >= 3)
        mOhm4MOUT.Visible = (CH1CELLS1 >= 4)
        mOhm5MOUT.Visible = (CH1CELLS1 >= 5)
        mOhm6MOUT.Visible = (CH1CELLS1 >= 6)
        mOhm7MOUT.Visible = (CH1CELLS1 >= 7)
        mOhm8MOUT.Visible = (CH1CELLS1 >= 8)

    End Sub

End Class
