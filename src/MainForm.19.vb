' Refreshes the per-slave status panel of the main form from shared arrays indexed by slave
' number. UpdateSlaveViewer works through the panel in order: cycles, board labels, supply, watts,
' cell rows, resistance, fuel, pack sum, Ah, set point and current. While it fills the cell rows
' it picks a visible row count, and the last block uses that count to show or hide the cell and
' resistance rows. Option Strict Off lets Short, Single/Double and Boolean values mix in the
' arithmetic and comparisons without explicit conversions.
Option Strict Off
Option Explicit On

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every text field for SlaveNum even when the panel is hidden. The chemistry Select
    ''' must run before the visibility block at the end, because it sets ch1cellstemp and that block
    ''' reads it.
    ''' </summary>
    Private Sub UpdateSlaveViewer(ByVal SlaveNum As Short)
        'Updates each slave display whether visible or not

        Dim ch1cellstemp As Short = 1
        Dim CycRun As Short

        'Number of charge / discharge cycles
        Select Case (PortMode)

            ' The cycle text is only written when PortMode is SLAVE_MODE. In any other port mode
            ' CyclesSOUT keeps whatever it showed before.
            Case SLAVE_MODE
                If StartMode(SlaveNum) = SLAVE_MODE Then
                    CyclesSOUT.Text = "None"
                Else
                    ' A cycle setting of 7 shows the raw CycleCNT with no total. Every other
                    ' setting shows the cycle in progress out of the total.
                    Select Case LoadCyclesVal(Preset(SlaveNum))
                        Case 7 'If chemistry = spm 
                            CyclesSOUT.Text = Format(CycleCNT(SlaveNum), "0")

                        Case Else
                            ' Shows the cycle currently running, which is one past the completed
                            ' count, capped at the total. Example with 3 cycles: CycleCNT 2 gives
                            ' CycRun 3, "3 of 3". CycleCNT 3 gives 4, which equals 3+1, so it
                            ' drops back to "3 of 3".
                            CycRun = CycleCNT(SlaveNum) + 1
                            If CycRun = LoadCyclesVal(Preset(SlaveNum)) + 1 Then CycRun = CycRun - 1
                            CyclesSOUT.Text = Format(CycRun, "0") & " of " & Format(LoadCyclesVal(Preset(SlaveNum)), "0")
                    End Select
                End If
        End Select

        'Label next cell exper. board according to the current Slave in the Cells Slave Num box
        If CellsSlaveNumBox.Text = "Auto Scroll All" Then
            ' The "Exp. n" tags appear only in auto-scroll mode, where the panel cycles through
            ' slaves. Without them the user could not tell which board is shown.
            CellsExpOUT.Text = "Exp. " & Format(SlaveNum, "0")
            SupplyExpOUT.Text = "Exp. " & Format(SlaveNum, "0")
            IRExpOUT.Text = "Exp. " & Format(SlaveNum, "0")
            CellsExpOUT.Visible = True
            SupplyExpOUT.Visible = True
            IRExpOUT.Visible = True
        Else
            CellsExpOUT.Visible = False
            SupplyExpOUT.Visible = False
            IRExpOUT.Visible = False
        End If

        PowerStatusSOUT.Text = PowerStatus(SlaveNum)

        SupplySOUT.Text = Format(SupplyVolts(SlaveNum), "0.00") & " V  @  " & Format(SupplyAmps(SlaveNum), "0.0") & " A"

        ' The failure text comes from PrintRFailReason applied to the stored reason code. The
        ' label is hidden again once the flag clears.
        If RegenDschFailed(SlaveNum) Then
            RegenDschFailedSOUT.Text = PrintRFailReason(RFailReason(SlaveNum))
            RegenDschFailedSOUT.Visible = True
        Else
            RegenDschFailedSOUT.Visible = False
        End If

        'Battery Watts label
        Select Case True

            ' Select Case True runs only the first case whose condition holds. Power is the cell
            ' voltages plus both lead drops, times the absolute average current. Abs keeps
            ' discharge current from giving negative watts. Example: eight cells at 3.5 V (28 V)
            ' plus 0.2 V and 0.3 V drops is 28.5 V; at -2 A that gives 57 W.
            Case (Mode(SlaveNum) = CHARGE_MODE Or Mode(SlaveNum) = MFG_CHARGE_MODE) And UseNodes(SlaveNum)
                WattsSOUT.Text = PrintWatts((B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                SupplyWattsSLabel.Text = "Output ="

            ' Without node readings the pack voltage comes from BattPosVolts instead of the eight
            ' cell readings.
            Case (Mode(SlaveNum) = CHARGE_MODE Or Mode(SlaveNum) = MFG_CHARGE_MODE) And Not UseNodes(SlaveNum)
                WattsSOUT.Text = PrintWatts((BattPosVolts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                SupplyWattsSLabel.Text = "Output ="

            ' Calibration mode uses the same watts sum as charge. Only the label changes,
            ' depending on whether regen is enabled.
            Case Mode(SlaveNum) = MFG_CAL_MODE And UseNodes(SlaveNum)
                WattsSOUT.Text = PrintWatts((B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                If RegenEnable(SlaveNum) Then
                    SupplyWattsSLabel.Text = "Regen. Disch. ="
                Else
                    SupplyWattsSLabel.Text = "Discharge ="
                End If

            Case Mode(SlaveNum) = MFG_CAL_MODE And Not UseNodes(SlaveNum)
                WattsSOUT.Text = PrintWatts((BattPosVolts(SlaveNum) + NegVDrop(SlaveNum) + PosVDrop(SlaveNum)) * Math.Abs(AvgAmps(SlaveNum)))
                If RegenEnable(SlaveNum) Then
                    SupplyWattsSLabel.Text = "Regen. Disch. ="
                Else
                    SupplyWattsSLabel.Text = "Discharge ="
                End If

            ' Every other mode shows zero watts. SupplyWattsSLabel is left as the last mode set
            ' it.
            Case Else
                If True Then WattsSOUT.Text = "0.0 Watts"

        End Select

        ' Change labels for SMB or SPM

        Select Case True

            ' Lithium iron chemistries use two rows: the average cell voltage and the fallback
            ' voltage. The fallback is converted from volts to millivolts, so 0.0123 shows as
            ' "12.3mV". Rows 3–8 are not rewritten here; setting the count to 2 hides them.
            Case LoadChemistryVal(Preset(SlaveNum)) = LiFePO4 Or LoadChemistryVal(Preset(SlaveNum)) = Lipro4

                Batt1SLabel.Text = "Avg. Cell ="

                If Show4Decimals.Checked Then
                    Battery1SOUT.Text = Format(MaxCellVolts(SlaveNum), "0.0000V")
                Else
                    Battery1SOUT.Text = Format(MaxCellVolts(SlaveNum), "0.000V")
                End If

                Batt2SLabel.Text = "Fallback V. ="
                Battery2SOUT.Text = Format(FallBackVolts(SlaveNum) * 1000, "0.0mV")

                VoltsSHeader.Visible = False
                BypassSHeader.Visible = False
                ch1cellstemp = 2

            ' Supercap writes no cell text and only sets the count to -1, which hides every cell
            ' and resistance row.
            Case LoadChemistryVal(Preset(SlaveNum)) = Supercap

                ch1cellstemp = -1

            ' Without node readings there is one row, the average cell voltage.
            Case Not UseNodes(SlaveNum)
                Batt1SLabel.Text = "Avg. Cell ="
                Batt2SLabel.Text = "Cell 2 ="

                If Show4Decimals.Checked Then
                    Battery1SOUT.Text = Format(MaxCellVolts(SlaveNum), "0.0000V")
                Else
                    Battery1SOUT.Text = Format(MaxCellVolts(SlaveNum), "0.000V")
                End If

                VoltsSHeader.Visible = False
                BypassSHeader.Visible = False
                ch1cellstemp = 1

            ' Bypass PWM is scaled by 99/32, so a reading of 32 shows "99" and 0 shows "0". The
            ' cases for bypass percent, balance current and charge current are tested in that
            ' order, so if several boxes are checked only the first one applies.
            Case ShowBypassPercent.Checked
                Batt1SLabel.Text = "Cell 1 ="
                Batt2SLabel.Text = "Cell 2 ="

                Battery1SOUT.Text = PrintCell(B1Volts(SlaveNum)) & "V  " & PAD(Format((BP1PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery2SOUT.Text = PrintCell(B2Volts(SlaveNum)) & "V  " & PAD(Format((BP2PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery3SOUT.Text = PrintCell(B3Volts(SlaveNum)) & "V  " & PAD(Format((BP3PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery4SOUT.Text = PrintCell(B4Volts(SlaveNum)) & "V  " & PAD(Format((BP4PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery5SOUT.Text = PrintCell(B5Volts(SlaveNum)) & "V  " & PAD(Format((BP5PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery6SOUT.Text = PrintCell(B6Volts(SlaveNum)) & "V  " & PAD(Format((BP6PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery7SOUT.Text = PrintCell(B7Volts(SlaveNum)) & "V  " & PAD(Format((BP7PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"
                Battery8SOUT.Text = PrintCell(B8Volts(SlaveNum)) & "V  " & PAD(Format((BP8PWM(SlaveNum) * 99 / 32), "0"), 2) & "%"

                VoltsSHeader.Visible = True
                BypassSHeader.Visible = True
                ch1cellstemp = CH1CELLS(SlaveNum)

            ' The constant chain works out to about 3.645 mA per PWM count. A reading of 32 gives
            ' about 116.6, which the "0" format shows as "117" mA.
            Case ShowBalanceCurrent.Checked
                Batt1SLabel.Text = "Cell 1 ="
                Batt2SLabel.Text = "Cell 2 ="

                Battery1SOUT.Text = PrintCell(B1Volts(SlaveNum)) & "V  " & PAD(Format(BP1PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"
                Battery2SOUT.Text = PrintCell(B2Volts(SlaveNum)) & "V  " & PAD(Format(BP2PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"
                Battery3SOUT.Text = PrintCell(B3Volts(SlaveNum)) & "V  " & PAD(Format(BP3PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"
                Battery4SOUT.Text = PrintCell(B4Volts(SlaveNum)) & "V  " & PAD(Format(BP4PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"
                Battery5SOUT.Text = PrintCell(B5Volts(SlaveNum)) & "V  " & PAD(Format(BP5PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"
                Battery6SOUT.Text = PrintCell(B6Volts(SlaveNum)) & "V  " & PAD(Format(BP6PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"
                Battery7SOUT.Text = PrintCell(B7Volts(SlaveNum)) & "V  " & PAD(Format(BP7PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"
                Battery8SOUT.Text = PrintCell(B8Volts(SlaveNum)) & "V  " & PAD(Format(BP8PWM(SlaveNum) * (150 / (3.93 - 3.3)) * (0.51 / 3.93) * (1000 / (200 + 64.9)) / 32, "0"), 3) & "mA"

                VoltsSHeader.Visible = True
                BypassSHeader.Visible = True
                ch1cellstemp = CH1CELLS(SlaveNum)

            ' Example: an average of 2.0 A with a PWM reading of 16 gives 2.0 - 0.5, shown as
            ' "1.50A". Abs makes the estimate work for either current sign.
            Case ShowChargeCurrent.Checked
                ' Estimated battery current taking by-pass current into account
                Batt1SLabel.Text = "Cell 1 ="
                Batt2SLabel.Text = "Cell 2 ="

                Battery1SOUT.Text = PrintCell(B1Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP1PWM(SlaveNum) / 32), "0.00") & "A"
                Battery2SOUT.Text = PrintCell(B2Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP2PWM(SlaveNum) / 32), "0.00") & "A"
                Battery3SOUT.Text = PrintCell(B3Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP3PWM(SlaveNum) / 32), "0.00") & "A"
                Battery4SOUT.Text = PrintCell(B4Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP4PWM(SlaveNum) / 32), "0.00") & "A"
                Battery5SOUT.Text = PrintCell(B5Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP5PWM(SlaveNum) / 32), "0.00") & "A"
                Battery6SOUT.Text = PrintCell(B6Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP6PWM(SlaveNum) / 32), "0.00") & "A"
                Battery7SOUT.Text = PrintCell(B7Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP7PWM(SlaveNum) / 32), "0.00") & "A"
                Battery8SOUT.Text = PrintCell(B8Volts(SlaveNum)) & "V  " & Format((Math.Abs(AvgAmps(SlaveNum)) - BP8PWM(SlaveNum) / 32), "0.00") & "A"

                VoltsSHeader.Visible = True
                BypassSHeader.Visible = True
                ch1cellstemp = CH1CELLS(SlaveNum)

            ' This fallback runs when no display option is checked: plain three-decimal cell
            ' voltages, with the row count taken from CH1CELLS.
            Case True
                Batt1SLabel.Text = "Cell 1 ="
                Batt2SLabel.Text = "Cell 2 ="

                Battery1SOUT.Text = Format(B1Volts(SlaveNum), "0.000") & "V"
                Battery2SOUT.Text = Format(B2Volts(SlaveNum), "0.000") & "V"
                Battery3SOUT.Text = Format(B3Volts(SlaveNum), "0.000") & "V"
                Battery4SOUT.Text = Format(B4Volts(SlaveNum), "0.000") & "V"
                Battery5SOUT.Text = Format(B5Volts(SlaveNum), "0.000") & "V"
                Battery6SOUT.Text = Format(B6Volts(SlaveNum), "0.000") & "V"
                Battery7SOUT.Text = Format(B7Volts(SlaveNum), "0.000") & "V"
                Battery8SOUT.Text = Format(B8Volts(SlaveNum), "0.000") & "V"

                VoltsSHeader.Visible = True
                BypassSHeader.Visible = True
                ch1cellstemp = CH1CELLS(SlaveNum)

        End Select

        ' The node-current flag takes precedence over ShowVR. When neither holds, the placeholders
        ' are shown as well, so real resistance figures appear only with ShowVR and without node
        ' current.
        If NodeCurrent(SlaveNum) Then
            'node current setting selected
            mOhm1SOUT.Text = "-.- mΩ"
            mOhm2SOUT.Text = "-.- mΩ"
            mOhm3SOUT.Text = "-.- mΩ"
            mOhm4SOUT.Text = "-.- mΩ"
            mOhm5SOUT.Text = "-.- mΩ"
            mOhm6SOUT.Text = "-.- mΩ"
            mOhm7SOUT.Text = "-.- mΩ"
            mOhm8SOUT.Text = "-.- mΩ"
        ElseIf ShowVR(SlaveNum) Then
            'node voltage readings in use
            mOhm1SOUT.Text = Format(mOhm1(SlaveNum), "0.0") & " mΩ"
            mOhm2SOUT.Text = Format(mOhm2(SlaveNum), "0.0") & " mΩ"
            mOhm3SOUT.Text = Format(mOhm3(SlaveNum), "0.0") & " mΩ"
            mOhm4SOUT.Text = Format(mOhm4(SlaveNum), "0.0") & " mΩ"
            mOhm5SOUT.Text = Format(mOhm5(SlaveNum), "0.0") & " mΩ"
            mOhm6SOUT.Text = Format(mOhm6(SlaveNum), "0.0") & " mΩ"
            mOhm7SOUT.Text = Format(mOhm7(SlaveNum), "0.0") & " mΩ"
            mOhm8SOUT.Text = Format(mOhm8(SlaveNum), "0.0") & " mΩ"
        Else
            mOhm1SOUT.Text = "-.- mΩ"
            mOhm2SOUT.Text = "-.- mΩ"
            mOhm3SOUT.Text = "-.- mΩ"
            mOhm4SOUT.Text = "-.- mΩ"
            mOhm5SOUT.Text = "-.- mΩ"
            mOhm6SOUT.Text = "-.- mΩ"
            mOhm7SOUT.Text = "-.- mΩ"
            mOhm8SOUT.Text = "-.- mΩ"
        End If


        'Fuel Gauge 
        If LoadUseFuelVal(Preset(SlaveNum)) = 0 Then
            Fuel1SLabel.Visible = False
            Fuel1SOUT.Visible = False
        Else
            Fuel1SLabel.Visible = True
            Fuel1SOUT.Visible = True
            If Fuel116(SlaveNum) >= 0 Then
                Fuel1SOUT.Text = Format(Int(Fuel116(SlaveNum) / 10), "0") & " %"
            Else
                Fuel1SOUT.Text = " --- %"
            End If
        End If

        ' The eight-cell sum is stored back into the shared VoltsSum array on every call, whatever
        ' the mode or chemistry. Other code can therefore read it after a refresh.
        VoltsSum(SlaveNum) = B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum)

        PackSumSOUT.Text = ""

        ' OFF mode always shows 0.000V. Otherwise node readings give the summed cells, and without
        ' nodes the averaged pack voltage is used.
        Select Case True
            Case Mode(SlaveNum) = OFF_MODE
                PackSumSOUT.Text = Format(0, "0.000V")

            Case UseNodes(SlaveNum)
                PackSumSOUT.Text = Format(B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum), "0.000") & " V"

            Case Else
                PackSumSOUT.Text = Format(BattPosAvgVolts(SlaveNum), "0.000V")
        End Select

        Select Case True
            ' This branch is deliberately empty: these chemistries with no configured cell count
            ' get no cell-count suffix.
            Case (LoadChemistryVal(Preset(SlaveNum)) = LiFePO4 Or LoadChemistryVal(Preset(SlaveNum)) = Lipro4) And LoadCellsVal(Preset(SlaveNum)) = 0 ' quick fix

            Case Else
                ' Appends the cell count in series notation, so CH1CELLS 8 adds "  8S". "Verified"
                ' is appended only when the count has been confirmed.
                PackSumSOUT.Text = PackSumSOUT.Text & "  " & Format(CH1CELLS(SlaveNum), "0S")
                If CellCountVerified(SlaveNum) Then
                    PackSumSOUT.Text = PackSumSOUT.Text & "  Verified"
                End If
        End Select

        'Total Ah In and Out 
        If Packs(SlaveNum) <= 1 Then
            AhInSOUT.Text = PrintmAh(AHSUMIN(SlaveNum)) & " mAh"
            AhOutSOUT.Text = PrintmAh(AHSUMOUT(SlaveNum)) & " mAh"
        Else
            AhInSOUT.Text = PrintmAh(AHSUMIN(SlaveNum)) & "  " & Format(Packs(SlaveNum), "0") & "P=" & PrintmAh(AHSUMIN(SlaveNum) * Packs(SlaveNum)) & " mAh"
            AhOutSOUT.Text = PrintmAh(AHSUMOUT(SlaveNum)) & "  " & Format(Packs(SlaveNum), "0") & "P=" & PrintmAh(AHSUMOUT(SlaveNum) * Packs(SlaveNum)) & " mAh"
        End If

        'Amp Setting / C.V. Volts
        Select Case (Mode(SlaveNum))

            ' In charge modes the field shows the constant-voltage target once CV has started, and
            ' the set current before that. Modes not listed here leave SetAmpsSOUT unchanged.
            Case CHARGE_MODE, MFG_CHARGE_MODE
                If CVStarted(SlaveNum) Then
                    If ColdWeather(SlaveNum) Then
                        ' Cold weather lowers the CV target by the preset offset. A 4.200 V target
                        ' with a 0.100 V offset shows "4.100V  (C.V.)".
                        SetAmpsSOUT.Text = Format(LoadChargeVoltsVal(Preset(SlaveNum)) - LoadColdWeatherVoltsVal(Preset(SlaveNum)), "0.000") & "V  (C.V.)"
                    Else
                        SetAmpsSOUT.Text = Format(LoadChargeVoltsVal(Preset(SlaveNum)), "0.000") & "V  (C.V.)"
                    End If
                Else
                    If Packs(SlaveNum) <= 1 Then
                        SetAmpsSOUT.Text = PrintAmps(SetAmps(SlaveNum)) & "  (C.C.)"
                    Else
                        SetAmpsSOUT.Text = Format(Packs(SlaveNum), "0") & "P=" & PrintAmps(SetAmps(SlaveNum)) & "  (C.C.)"
                    End If
                End If

            Case MFG_CAL_MODE
                If Packs(SlaveNum) <= 1 Then
                    SetAmpsSOUT.Text = PrintAmps(SetAmps(SlaveNum))
                Else
                    SetAmpsSOUT.Text = Format(Packs(SlaveNum), "0") & "P=" & PrintAmps(SetAmps(SlaveNum))
                End If

        End Select

        'Avg/Set Current Text
        If Packs(SlaveNum) <= 1 Then
            CurrentSOUT.Text = PrintAmps(AvgAmps(SlaveNum))
        Else
            ' Here the stored value is the total, so it is divided to get the per-pack figure.
            ' This is the opposite of the Ah lines, which multiply a per-pack value. Example: 6 A
            ' over 3 packs shows 2 A, then "3P=" and 6 A.
            CurrentSOUT.Text = PrintAmps(AvgAmps(SlaveNum) / Packs(SlaveNum)) & "  " & Format(Packs(SlaveNum), "0") & "P=" & PrintAmps(AvgAmps(SlaveNum))
        End If

        'Avg/Set Current Label
        If DschEnable(SlaveNum) Then
            CurrentSLabel.Text = "Dsch. Current ="
        Else
            CurrentSLabel.Text = "Current ="
        End If

        ' A zero cell count is raised to 1, so at least one row stays visible. The supercap value
        ' of -1 is left alone and still hides everything. Counts above 8 show all eight rows.
        If ch1cellstemp = 0 Then ch1cellstemp = 1

        ' Row n is visible only when n is less than or equal to the count. A count of 2 shows Cell
        ' 1 and Cell 2 and hides rows 3–8.
        Batt1SLabel.Visible = ch1cellstemp >= 1
        Batt2SLabel.Visible = ch1cellstemp >= 2
        Batt3SLabel.Visible = ch1cellstemp >= 3
        Batt4SLabel.Visible = ch1cellstemp >= 4
        Batt5SLabel.Visible = ch1cellstemp >= 5
        Batt6SLabel.Visible = ch1cellstemp >= 6
        Batt7SLabel.Visible = ch1cellstemp >= 7
        Batt8SLabel.Visible = ch1cellstemp >= 8

        Battery1SOUT.Visible = ch1cellstemp >= 1
        Battery2SOUT.Visible = ch1cellstemp >= 2
        Battery3SOUT.Visible = ch1cellstemp >= 3
        Battery4SOUT.Visible = ch1cellstemp >= 4
        Battery5SOUT.Visible = ch1cellstemp >= 5
        Battery6SOUT.Visible = ch1cellstemp >= 6
        Battery7SOUT.Visible = ch1cellstemp >= 7
        Battery8SOUT.Visible = ch1cellstemp >= 8

        ' The resistance rows follow the same count as the cell rows, so each visible cell keeps
        ' its resistance figure beside it.
        mOhm1SLabel.Visible = ch1cellstemp >= 1
        mOhm2SLabel.Visible = ch1cellstemp >= 2
        mOhm3SLabel.Visible = ch1cellstemp >= 3
        mOhm4SLabel.Visible = ch1cellstemp >= 4
        mOhm5SLabel.Visible = ch1cellstemp >= 5
        mOhm6SLabel.Visible = ch1cellstemp >= 6
        mOhm7SLabel.Visible = ch1cellstemp >= 7
        mOhm8SLabel.Visible = ch1cellstemp >= 8

        mOhm1SOUT.Visible = ch1cellstemp >= 1
        mOhm2SOUT.Visible = ch1cellstemp >= 2
        mOhm3SOUT.Visible = ch1cellstemp >= 3
        mOhm4SOUT.Visible = ch1cellstemp >= 4
        mOhm5SOUT.Visible = ch1cellstemp >= 5
        mOhm6SOUT.Visible = ch1cellstemp >= 6
        mOhm7SOUT.Visible = ch1cellstemp >= 7
        mOhm8SOUT.Visible = ch1cellstemp >= 8

    End Sub

End Class
