' Decodes one charger unit's raw status frame into the form's per-unit arrays, which are indexed
' by SlaveNum, and updates the link-health counters. The frame is copied from MSInBytes, and its
' firmware field is checked first. A version from 101 to 299 stops decoding early and may lead to
' a firmware prompt. Otherwise fixed byte offsets are unpacked into voltages, currents, timers,
' amp-hours, flag bits, resistance figures and mode bytes. The order of steps matters: Mode,
' CH1CELLS, Packs, Preset, DschEnable, CheckingPeek and VROffset are refreshed late in the method,
' so earlier calculations that read them use the previous frame's values.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Private Methods"

    ''' <summary>
    ''' SlaveNum selects the unit in every array written here, and MSInBytes(SlaveNum, 0..1000) must
    ''' already hold that unit's frame before the call.
    ''' </summary>
    Private Sub ConvertData(ByVal SlaveNum As Short)
        Dim ADCScaled As Integer
        Dim bits(15) As Boolean
        Dim I As Integer
        Dim T1 As Integer
        Dim T2 As Integer
        Dim VS As Single
        Dim TotalLoops As Integer
        Dim Msg As String
        Dim BYTES(1000) As Byte
        I = 0
        Do Until I > 1000
            BYTES(I) = MSInBytes(SlaveNum, I)
            I = I + 1
        Loop
        ' The cap at 1000000 stops the good-frame counter from growing without bound on a long
        ' session.
        If GoodFrames < 1000000 Then GoodFrames += 1
        ReadingNow.Text = "Reading Charger " & Format(SlaveNum, "0")
        ValidData = True
        NoDataCNT = 0
        ChargerFound(SlaveNum) = True
        ' The port name is written only when it differs from the stored one, so the settings store
        ' is not rewritten on every frame.
        If GetSetting(RegTitle, "config", "Last Good Viewer Serial Port", "Auto") <> SerialPort1.PortName Then
            SaveSetting(RegTitle, "config", "Last Good Viewer Serial Port", SerialPort1.PortName)
        End If

        FirmVersion = valbin2(BYTES, 0)

        ' Only values strictly between 100 and 300 are rejected, so 100 and 300 themselves decode
        ' normally. A rejected frame updates nothing beyond the counters above and exits at the
        ' End If.
        If FirmVersion < 300 And FirmVersion > 100 Then
            If WrongVersionCNT < 1000 Then WrongVersionCNT += 1
            ' The test is for exactly 5, so the prompt appears once per run of rejected frames.
            ' For example, the fifth rejected frame in a row prompts and the sixth does not; an
            ' accepted frame resets the count to 0 and re-arms the prompt.
            If WrongVersionCNT = 5 Then
                Msg = ""
                Msg &= "This Charge Control Software is for the Bump Controller."
                Msg &= vbCrLf & vbCrLf & "Do you want to upgrade the Bump Controller firmware to Version 2?"
                If MsgBox(Msg, MsgBoxStyle.YesNo, Title) = vbYes Then
                    ChargerTabs.SelectTab("TabFirmware")
                    UpdateToV2 = True
                    Refresh()
                    MsgBox("Select the latest firmware version to install and then click UPDATE FIRMWARE." & vbCrLf & vbCrLf & _
                           "All presets will be factory restored.", MsgBoxStyle.Information, Title)
                Else
                    ' Declining the upgrade only raises CloseApplication; this method returns at
                    ' once without decoding anything.
                    CloseApplication = True
                    Exit Sub
                End If
            End If
            Exit Sub
        Else
            WrongVersionCNT = 0
            If Not BanannaWarningShown Then BanannaWarningShown = True
        End If
        ' These hold-off counters drop by one per accepted frame and stop at zero, so a value of N
        ' set elsewhere lasts N frames.
        If SkipPresetUpdateCNT > 0 Then SkipPresetUpdateCNT -= 1S
        If SkipButtonUpdateCNT > 0 Then SkipButtonUpdateCNT -= 1S

        ' The eight cell ADC readings sit two bytes apart, at offsets 2 through 16.
        B1AvgADC(SlaveNum) = valbin2(BYTES, 2)
        B2AvgADC(SlaveNum) = valbin2(BYTES, 4)
        B3AvgADC(SlaveNum) = valbin2(BYTES, 6)
        B4AvgADC(SlaveNum) = valbin2(BYTES, 8)
        B5AvgADC(SlaveNum) = valbin2(BYTES, 10)
        B6AvgADC(SlaveNum) = valbin2(BYTES, 12)
        B7AvgADC(SlaveNum) = valbin2(BYTES, 14)
        B8AvgADC(SlaveNum) = valbin2(BYTES, 16)

        ' A zero reading counts as an absent channel and is left out of the mean. For example,
        ' readings of 40000 and 40200 with the rest zero give TotalLoops 2 and ADCScaled 40100. If
        ' every channel is zero, the mean stays 0. Int drops any fraction.
        ADCScaled = 0
        TotalLoops = 0
        If B1AvgADC(SlaveNum) > 0 Then ADCScaled += B1AvgADC(SlaveNum) : TotalLoops += 1
        If B2AvgADC(SlaveNum) > 0 Then ADCScaled += B2AvgADC(SlaveNum) : TotalLoops += 1
        If B3AvgADC(SlaveNum) > 0 Then ADCScaled += B3AvgADC(SlaveNum) : TotalLoops += 1
        If B4AvgADC(SlaveNum) > 0 Then ADCScaled += B4AvgADC(SlaveNum) : TotalLoops += 1
        If B5AvgADC(SlaveNum) > 0 Then ADCScaled += B5AvgADC(SlaveNum) : TotalLoops += 1
        If B6AvgADC(SlaveNum) > 0 Then ADCScaled += B6AvgADC(SlaveNum) : TotalLoops += 1
        If B7AvgADC(SlaveNum) > 0 Then ADCScaled += B7AvgADC(SlaveNum) : TotalLoops += 1
        If B8AvgADC(SlaveNum) > 0 Then ADCScaled += B8AvgADC(SlaveNum) : TotalLoops += 1
        If TotalLoops > 0 Then ADCScaled = Int(ADCScaled / TotalLoops)

        ' The volt conversion below reads the B?AvgADC values after these calls, so any change
        ' BAverage makes to them carries into the volts.
        BAverage(B1AvgADC(SlaveNum), ADCScaled)
        BAverage(B2AvgADC(SlaveNum), ADCScaled)
        BAverage(B3AvgADC(SlaveNum), ADCScaled)
        BAverage(B4AvgADC(SlaveNum), ADCScaled)
        BAverage(B5AvgADC(SlaveNum), ADCScaled)
        BAverage(B6AvgADC(SlaveNum), ADCScaled)
        BAverage(B7AvgADC(SlaveNum), ADCScaled)
        BAverage(B8AvgADC(SlaveNum), ADCScaled)

        ' The checked path keeps full Single precision. The other path truncates to whole
        ' thousandths: if ADC * MAXCELLDEC / 65536 is 4199.7, Int gives 4199 and the stored value
        ' is 4.199.
        If Show4Decimals.Checked Then
            B1Volts(SlaveNum) = B1AvgADC(SlaveNum) * BADCMult / 65536.0!
            B2Volts(SlaveNum) = B2AvgADC(SlaveNum) * BADCMult / 65536.0!
            B3Volts(SlaveNum) = B3AvgADC(SlaveNum) * BADCMult / 65536.0!
            B4Volts(SlaveNum) = B4AvgADC(SlaveNum) * BADCMult / 65536.0!
            B5Volts(SlaveNum) = B5AvgADC(SlaveNum) * BADCMult / 65536.0!
            B6Volts(SlaveNum) = B6AvgADC(SlaveNum) * BADCMult / 65536.0!
            B7Volts(SlaveNum) = B7AvgADC(SlaveNum) * BADCMult / 65536.0!
            B8Volts(SlaveNum) = B8AvgADC(SlaveNum) * BADCMult / 65536.0!
        Else
            B1Volts(SlaveNum) = Int(B1AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
            B2Volts(SlaveNum) = Int(B2AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
            B3Volts(SlaveNum) = Int(B3AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
            B4Volts(SlaveNum) = Int(B4AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
            B5Volts(SlaveNum) = Int(B5AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
            B6Volts(SlaveNum) = Int(B6AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
            B7Volts(SlaveNum) = Int(B7AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
            B8Volts(SlaveNum) = Int(B8AvgADC(SlaveNum) * MAXCELLDEC / 65536.0#) / 1000.0#
        End If
        ' Mode here still holds the previous frame's value, because it is reloaded from byte 133
        ' further down.
        If Not ShowTechnical And Mode(SlaveNum) = 0 Then
            B1Volts(SlaveNum) = 0
            B2Volts(SlaveNum) = 0
            B3Volts(SlaveNum) = 0
            B4Volts(SlaveNum) = 0
            B5Volts(SlaveNum) = 0
            B6Volts(SlaveNum) = 0
            B7Volts(SlaveNum) = 0
            B8Volts(SlaveNum) = 0
        End If
        PWM(SlaveNum) = valbin2(BYTES, 18)
        CSET(SlaveNum) = valbin2(BYTES, 20)

        ' This field is scaled down by 16. A result of 36 or more leaves LSupplyVolts at its
        ' previous value instead of storing it.
        VS = valbin2(BYTES, 22) * HADC / 4095.0! / 16.0!
        If VS < 36 Then LSupplyVolts(SlaveNum) = VS

        SupplyVolts(SlaveNum) = valbin2(BYTES, 24) * HADC / 4095.0!
        CPUTempADC(SlaveNum) = valbin2(BYTES, 26)
        T2 = valbin2(BYTES, 28)
        T1 = valbin2(BYTES, 78)
        ' At 64800 or above, the timer is T2 - 64800 plus T1 whole TrickleTimeout2Val periods. For
        ' example, T2 = 64850 and T1 = 3 give 50 + 3 * TrickleTimeout2Val.
        If T2 >= 64800 Then     'also if we drop out and adc back we need to keep time
            ChargeSEC(SlaveNum) = T2 - 64800 + (T1 * TrickleTimeout2Val)
        Else
            ChargeSEC(SlaveNum) = T2
        End If

        AMPSADCS(SlaveNum) = valbin2S(BYTES, 30)
        BattPosVolts(SlaveNum) = valbin2(BYTES, 32) * HADC / 4095.0!
        AHSUMIN(SlaveNum) = valbin4(BYTES, 34)
        ' Sums above 2147418112 are treated as invalid and zeroed. Packs comes from the previous
        ' frame, so a sum of 3000 with Packs 2 is stored as 1500.
        If AHSUMIN(SlaveNum) > 2147418112.0! Then AHSUMIN(SlaveNum) = 0
        If Packs(SlaveNum) > 1 Then AHSUMIN(SlaveNum) /= Packs(SlaveNum)
        Fuel116(SlaveNum) = valbin2(BYTES, 38)
        ' The fuel value is clamped to 0..1000 first. DschEnable, still the previous frame's bit
        ' until it is reloaded from word 46 below, then overrides it to -10.
        If Fuel116(SlaveNum) < 0 Then Fuel116(SlaveNum) = 0
        If Fuel116(SlaveNum) > 1000 Then Fuel116(SlaveNum) = 1000  'can be overridden by DSCHENABLE
        If DschEnable(SlaveNum) Then Fuel116(SlaveNum) = -10
        StartFuel116(SlaveNum) = valbin2(BYTES, 40)
        ' Currents in this frame use 600 counts per amp, so 1200 decodes to 2.0.
        AvgAmps(SlaveNum) = valbin2S(BYTES, 42) / 600.0
        ' Only some bit positions of each flag word are read; the others are ignored here.
        bits = Inttobin(valbin2(BYTES, 44))

        SafetyChg(SlaveNum) = bits(0)
        GenerateFuel(SlaveNum) = bits(5)
        CDComplete(SlaveNum) = bits(8)
        ReduceAmps(SlaveNum) = bits(11)
        ShowVR(SlaveNum) = bits(12)
        NodeCurrent(SlaveNum) = bits(14)
        ColdWeather(SlaveNum) = bits(15)

        RXStatus(SlaveNum) = valbin2(BYTES, 46)
        bits = Inttobin(RXStatus(SlaveNum))
        ShuntSwitch(SlaveNum) = bits(0)
        DschEnable(SlaveNum) = bits(1)
        CDPreComplete(SlaveNum) = bits(2)
        RegenEnable(SlaveNum) = bits(4)
        FastCellAvg(SlaveNum) = bits(5)
        CHGEnable(SlaveNum) = bits(6)
        BPEnable(SlaveNum) = bits(7)
        UseNodes(SlaveNum) = bits(8)
        UseFuel(SlaveNum) = bits(9)
        AmpsLowRange(SlaveNum) = bits(10)
        AmpsDschRange(SlaveNum) = bits(11)

        Debug1(SlaveNum) = valbin2S(BYTES, 48)
        bits = Inttobin(valbin2(BYTES, 50))
        HighTemp(SlaveNum) = bits(2)
        CellCountVerified(SlaveNum) = bits(12)
        ' Each cell reading is a 12-bit-scaled value divided by 8 and multiplied by 1000, and it
        ' feeds the resistance figures below.
        Cell1VR(SlaveNum) = (valbin2(BYTES, 52)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        Cell2VR(SlaveNum) = (valbin2(BYTES, 54)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        Cell3VR(SlaveNum) = (valbin2(BYTES, 56)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        Cell4VR(SlaveNum) = (valbin2(BYTES, 58)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        Cell5VR(SlaveNum) = (valbin2(BYTES, 60)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        Cell6VR(SlaveNum) = (valbin2(BYTES, 62)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        Cell7VR(SlaveNum) = (valbin2(BYTES, 64)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        Cell8VR(SlaveNum) = (valbin2(BYTES, 66)) * BADCMult / 4095.0! / 8.0! * 1000.0!
        VRAmps(SlaveNum) = valbin2(BYTES, 68) / 600.0!
        ' Resistances are computed only when the current is positive, which avoids dividing by
        ' zero. Otherwise all eight are set to zero.
        If VRAmps(SlaveNum) > 0 Then
            ' VROffset still holds the previous frame's value, because it is reloaded from offset
            ' 114 later in this method.
            mOhm1(SlaveNum) = (Cell1VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum)
            ' Select Case True takes the first case that holds. Only the cell whose position
            ' equals CH1CELLS has an eighth of its own ratio removed, and only with FMA wiring is
            ' VROffset also subtracted. For example, with CH1CELLS 3, Cell3VR 24 and VRAmps 2,
            ' mOhm3 is 12 - 1.5 = 10.5, while the other cells keep their plain ratio.
            Select Case True
                Case (CH1CELLS(SlaveNum) = 2) And XHNodeWiring.Text = "FMA Wiring"
                    mOhm2(SlaveNum) = (Cell2VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum) - (Cell2VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case CH1CELLS(SlaveNum) = 2
                    mOhm2(SlaveNum) = Cell2VR(SlaveNum) / VRAmps(SlaveNum) - (Cell2VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case True
                    mOhm2(SlaveNum) = Cell2VR(SlaveNum) / VRAmps(SlaveNum)
            End Select
            Select Case True
                Case (CH1CELLS(SlaveNum) = 3) And XHNodeWiring.Text = "FMA Wiring"
                    mOhm3(SlaveNum) = (Cell3VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum) - (Cell3VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case CH1CELLS(SlaveNum) = 3
                    mOhm3(SlaveNum) = Cell3VR(SlaveNum) / VRAmps(SlaveNum) - (Cell3VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case True
                    mOhm3(SlaveNum) = Cell3VR(SlaveNum) / VRAmps(SlaveNum)
            End Select
            Select Case True
                Case (CH1CELLS(SlaveNum) = 4) And XHNodeWiring.Text = "FMA Wiring"
                    mOhm4(SlaveNum) = (Cell4VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum) - (Cell4VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case CH1CELLS(SlaveNum) = 4
                    mOhm4(SlaveNum) = Cell4VR(SlaveNum) / VRAmps(SlaveNum) - (Cell4VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case True
                    mOhm4(SlaveNum) = Cell4VR(SlaveNum) / VRAmps(SlaveNum)
            End Select
            Select Case True
                Case (CH1CELLS(SlaveNum) = 5) And XHNodeWiring.Text = "FMA Wiring"
                    mOhm5(SlaveNum) = (Cell5VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum) - (Cell5VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case CH1CELLS(SlaveNum) = 5
                    mOhm5(SlaveNum) = Cell5VR(SlaveNum) / VRAmps(SlaveNum) - (Cell5VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case True
                    mOhm5(SlaveNum) = Cell5VR(SlaveNum) / VRAmps(SlaveNum)
            End Select
            Select Case True
                Case (CH1CELLS(SlaveNum) = 6) And XHNodeWiring.Text = "FMA Wiring"
                    mOhm6(SlaveNum) = (Cell6VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum) - (Cell6VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case CH1CELLS(SlaveNum) = 6
                    mOhm6(SlaveNum) = Cell6VR(SlaveNum) / VRAmps(SlaveNum) - (Cell6VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case True
                    mOhm6(SlaveNum) = Cell6VR(SlaveNum) / VRAmps(SlaveNum)
            End Select
            Select Case True
                Case (CH1CELLS(SlaveNum) = 7) And XHNodeWiring.Text = "FMA Wiring"
                    mOhm7(SlaveNum) = (Cell7VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum) - (Cell7VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case CH1CELLS(SlaveNum) = 7
                    mOhm7(SlaveNum) = Cell7VR(SlaveNum) / VRAmps(SlaveNum) - (Cell7VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case True
                    mOhm7(SlaveNum) = Cell7VR(SlaveNum) / VRAmps(SlaveNum)
            End Select
            Select Case True
                Case (CH1CELLS(SlaveNum) = 8) And XHNodeWiring.Text = "FMA Wiring"
                    mOhm8(SlaveNum) = (Cell8VR(SlaveNum) - VROffset(SlaveNum)) / VRAmps(SlaveNum) - (Cell8VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case CH1CELLS(SlaveNum) = 8
                    mOhm8(SlaveNum) = Cell8VR(SlaveNum) / VRAmps(SlaveNum) - (Cell8VR(SlaveNum) / VRAmps(SlaveNum) / 8.0)
                Case True
                    mOhm8(SlaveNum) = Cell8VR(SlaveNum) / VRAmps(SlaveNum)
            End Select
        Else
            mOhm1(SlaveNum) = 0
            mOhm2(SlaveNum) = 0
            mOhm3(SlaveNum) = 0
            mOhm4(SlaveNum) = 0
            mOhm5(SlaveNum) = 0
            mOhm6(SlaveNum) = 0
            mOhm7(SlaveNum) = 0
            mOhm8(SlaveNum) = 0
        End If

        ' Preset is the previous frame's value. A chemistry result of 11 replaces the decoded
        ' maximum with 0.001, and both fallback figures below subtract that value.
        If LoadChemistryVal(Preset(SlaveNum)) = 11 Then
            MaxCellVolts(SlaveNum) = 0.001
        Else
            MaxCellVolts(SlaveNum) = valbin2(BYTES, 74) * BADCMult / 4095.0! / 16.0!
        End If

        ' FallBackVolts is computed only in mode 6 while CheckingPeek is set; both values come
        ' from the previous frame. In any other state it and LastFallBackVolts are zeroed, and
        ' only if it was nonzero.
        Select Case True
            Case Mode(SlaveNum) = 6 And CheckingPeek(SlaveNum)
                FallBackVolts(SlaveNum) = (valbin2(BYTES, 70) * BADCMult / 4095.0! / 16.0!) - MaxCellVolts(SlaveNum)
            Case True
                If FallBackVolts(SlaveNum) <> 0 Then
                    FallBackVolts(SlaveNum) = 0
                    LastFallBackVolts(SlaveNum) = 0
                End If
        End Select
        ' NDFallBackVolts is computed on every frame, whatever the mode.
        NDFallBackVolts(SlaveNum) = (valbin2(BYTES, 72) * BADCMult / 4095.0! / 16.0!) - MaxCellVolts(SlaveNum)
        bits = Inttobin(valbin2(BYTES, 76))
        CheckingPeek(SlaveNum) = bits(0)
        ' Battery24VOUT and RegenPossible are not per unit, so the last unit decoded sets them.
        Battery24VOUT.Visible = bits(3)
        CVStarted(SlaveNum) = bits(4)
        PresetGood(SlaveNum) = bits(5)
        PresetFlashChanged(SlaveNum) = bits(6)
        RegenPossible = bits(7)
        RegenDschFailed(SlaveNum) = bits(8)
        OptionsFlashChanged(SlaveNum) = bits(10)
        ' Error counting uses only unit 0 and is skipped while the core-dump view is checked. It
        ' counts consecutive frames with bit 15 set, up to 1000, and a clear bit resets the count
        ' and IgnoreErrorsLogged.
        If Not SubmitWin.ShowCoreDump.Checked And SlaveNum = 0 Then
            If bits(15) Then
                If ErrorsLoggedCNT < 1000 Then ErrorsLoggedCNT += 1S
            Else
                ErrorsLoggedCNT = 0
                IgnoreErrorsLogged = False
            End If
        End If

        ' Supply current uses 150 counts per amp, not the 600 used for the other currents.
        SupplyAmps(SlaveNum) = valbin2S(BYTES, 80) / 150.0!
        BattPosAvgVolts(SlaveNum) = valbin2(BYTES, 82) * HADC / 4095.0! / 16.0!
        AHSUMOUT(SlaveNum) = valbin4(BYTES, 84)
        If AHSUMOUT(SlaveNum) > 2147418112.0! Then AHSUMOUT(SlaveNum) = 0
        If Packs(SlaveNum) > 1 Then AHSUMOUT(SlaveNum) /= Packs(SlaveNum)
        RawAmpsADC(SlaveNum) = valbin2S(BYTES, 88)
        RegenVSet(SlaveNum) = valbin2S(BYTES, 90) * HADC / 4095.0!
        DSET(SlaveNum) = valbin2(BYTES, 92)

        ' Mode 8 (previous frame's mode) shows the DSET value as the set current; every other mode
        ' shows CSET.
        If Mode(SlaveNum) = 8 Then SetAmps(SlaveNum) = DSET(SlaveNum) / 600.0! Else SetAmps(SlaveNum) = CSET(SlaveNum) / 600.0!

        DSCHPWM(SlaveNum) = valbin2S(BYTES, 94)
        NegVDrop(SlaveNum) = valbin2S(BYTES, 96) * HADC / 4095.0!
        PosVDrop(SlaveNum) = valbin2S(BYTES, 98) * HADC / 4095.0!
        BattNeg(SlaveNum) = valbin2S(BYTES, 100) * HNegADC / 4095.0! '3.3/4095/15
        PWMDUTY(SlaveNum) = valbin2(BYTES, 102)
        StartSupply(SlaveNum) = valbin2(BYTES, 104) * HADC / 4095.0!
        ' The field is a fraction of 1024 expressed as a percent, so 512 gives 50.
        MeasuredDuty(SlaveNum) = valbin2(BYTES, 106) * 100 / 1024.0!
        Debug2(SlaveNum) = valbin2S(BYTES, 108)
        Debug3(SlaveNum) = valbin2S(BYTES, 110)

        ' UseNodes is this frame's bit, but CH1CELLS is still the previous frame's count. The
        ' first CH1CELLS node voltages are averaged, and a count outside 1 to 8 gives 0. Without
        ' nodes, the pack maximum stands in.
        If UseNodes(SlaveNum) Then
            Select Case True
                Case CH1CELLS(SlaveNum) = 1 : AvgCellVolts(SlaveNum) = B1Volts(SlaveNum)
                Case CH1CELLS(SlaveNum) = 2 : AvgCellVolts(SlaveNum) = (B1Volts(SlaveNum) + B2Volts(SlaveNum)) / 2.0!
                Case CH1CELLS(SlaveNum) = 3 : AvgCellVolts(SlaveNum) = (B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum)) / 3.0!
                Case CH1CELLS(SlaveNum) = 4 : AvgCellVolts(SlaveNum) = (B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum)) / 4.0!
                Case CH1CELLS(SlaveNum) = 5 : AvgCellVolts(SlaveNum) = (B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum)) / 5.0!
                Case CH1CELLS(SlaveNum) = 6 : AvgCellVolts(SlaveNum) = (B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum)) / 6.0!
                Case CH1CELLS(SlaveNum) = 7 : AvgCellVolts(SlaveNum) = (B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum)) / 7.0!
                Case CH1CELLS(SlaveNum) = 8 : AvgCellVolts(SlaveNum) = (B1Volts(SlaveNum) + B2Volts(SlaveNum) + B3Volts(SlaveNum) + B4Volts(SlaveNum) + B5Volts(SlaveNum) + B6Volts(SlaveNum) + B7Volts(SlaveNum) + B8Volts(SlaveNum)) / 8.0!
                Case True : AvgCellVolts(SlaveNum) = 0.0
            End Select
        Else
            AvgCellVolts(SlaveNum) = MaxCellVolts(SlaveNum)
        End If
        ' The average resistance needs both node use and the ShowVR bit. Otherwise, or for a count
        ' outside 1 to 8, it is 0.
        If UseNodes(SlaveNum) And ShowVR(SlaveNum) Then
            Select Case True
                Case CH1CELLS(SlaveNum) = 1 : AvgIR(SlaveNum) = mOhm1(SlaveNum)
                Case CH1CELLS(SlaveNum) = 2 : AvgIR(SlaveNum) = (mOhm1(SlaveNum) + mOhm2(SlaveNum)) / 2.0!
                Case CH1CELLS(SlaveNum) = 3 : AvgIR(SlaveNum) = (mOhm1(SlaveNum) + mOhm2(SlaveNum) + mOhm3(SlaveNum)) / 3.0!
                Case CH1CELLS(SlaveNum) = 4 : AvgIR(SlaveNum) = (mOhm1(SlaveNum) + mOhm2(SlaveNum) + mOhm3(SlaveNum) + mOhm4(SlaveNum)) / 4.0!
                Case CH1CELLS(SlaveNum) = 5 : AvgIR(SlaveNum) = (mOhm1(SlaveNum) + mOhm2(SlaveNum) + mOhm3(SlaveNum) + mOhm4(SlaveNum) + mOhm5(SlaveNum)) / 5.0!
                Case CH1CELLS(SlaveNum) = 6 : AvgIR(SlaveNum) = (mOhm1(SlaveNum) + mOhm2(SlaveNum) + mOhm3(SlaveNum) + mOhm4(SlaveNum) + mOhm5(SlaveNum) + mOhm6(SlaveNum)) / 6.0!
                Case CH1CELLS(SlaveNum) = 7 : AvgIR(SlaveNum) = (mOhm1(SlaveNum) + mOhm2(SlaveNum) + mOhm3(SlaveNum) + mOhm4(SlaveNum) + mOhm5(SlaveNum) + mOhm6(SlaveNum) + mOhm7(SlaveNum)) / 7.0!
                Case CH1CELLS(SlaveNum) = 8 : AvgIR(SlaveNum) = (mOhm1(SlaveNum) + mOhm2(SlaveNum) + mOhm3(SlaveNum) + mOhm4(SlaveNum) + mOhm5(SlaveNum) + mOhm6(SlaveNum) + mOhm7(SlaveNum) + mOhm8(SlaveNum)) / 8.0!
                Case True : AvgIR(SlaveNum) = 0
            End Select
        Else
            AvgIR(SlaveNum) = 0
        End If
        ' The offset is stored here and used by the next frame's resistance calculation.
        VROffset(SlaveNum) = (valbin2(BYTES, 114)) * BADCMult / 4095.0! / 8.0! * 1000.0!  'BMS OFFSET
        SlowAvgAmps(SlaveNum) = valbin2S(BYTES, 116) / 600.0!
        ' ADCScaled is reused to hold a signed word. A value of 0 or more is the manual charge
        ' current; a negative value is stored by magnitude as the auto current, so -5 gives
        ' ManualChgAmps 0 and ManualAutoAmps 5.
        ADCScaled = valbin2S(BYTES, 118)
        If ADCScaled >= 0 Then
            ManualChgAmps(SlaveNum) = ADCScaled : ManualAutoAmps(SlaveNum) = 0
        Else
            ManualChgAmps(SlaveNum) = 0 : ManualAutoAmps(SlaveNum) = -ADCScaled
        End If
        SlavesFound(SlaveNum) = valbin2(BYTES, 120)
        ' The unit selectors list the channels the master reports, rebuilt when that changes.
        If SlaveNum = 0 And SlavesFound(0) <> OldSlavesFound Then
            OldSlavesFound = SlavesFound(0)
            ' Each of the four selectors is cleared before being refilled, so entries are not
            ' duplicated.
            For Each Box As ComboBox In {CellsSlaveNumBox, IRSlaveNumBox, SupplySlaveNumBox, TechSlaveNumBox}
                Box.Items.Clear()
                Box.Items.AddRange(LoadSlavesRange(True, True))
            Next
        End If
        ManualDschAmps(SlaveNum) = valbin2S(BYTES, 122)
        ' From offset 124 on, each field is a single byte.
        BP1PWM(SlaveNum) = BYTES(124)
        BP2PWM(SlaveNum) = BYTES(125)
        BP3PWM(SlaveNum) = BYTES(126)
        BP4PWM(SlaveNum) = BYTES(127)
        BP5PWM(SlaveNum) = BYTES(128)
        BP6PWM(SlaveNum) = BYTES(129)
        BP7PWM(SlaveNum) = BYTES(130)
        BP8PWM(SlaveNum) = BYTES(131)
        CH1CELLS(SlaveNum) = BYTES(132)
        Mode(SlaveNum) = BYTES(133)
        ' Decoding unit 0 in modes 6 to 11 sets the limit to TrickleTimeout1Val. Decoding any
        ' other unit, or unit 0 in any other mode, sets it to 3.
        If SlaveNum = 0 And Mode(SlaveNum) >= 6 And Mode(SlaveNum) <= 11 Then
            NoDataMAX = TrickleTimeout1Val
        Else
            NoDataMAX = 3
        End If
        ErrorCode(SlaveNum) = BYTES(134)
        Chem8(SlaveNum) = BYTES(135)
        Packs(SlaveNum) = BYTES(136)
        ' The byte is stored one-based. A byte of 0 becomes preset 1, and a result outside
        ' 1..TotalPresets becomes 0, which marks no valid preset.
        Preset(SlaveNum) = BYTES(137) + 1S
        If Preset(SlaveNum) > TotalPresets Or Preset(SlaveNum) < 1 Then Preset(SlaveNum) = 0
        ScreenNumber(SlaveNum) = BYTES(139)
        CheckPack1Volts(SlaveNum) = ByteSign(BYTES(140)) * HADC / 4095.0!
        ' This offset is scaled by 1000 after the 12-bit conversion, unlike the volt fields above.
        FuelOffset(SlaveNum) = BYTES(141) * HADC / 4095.0# * 1000
        CycleCNT(SlaveNum) = BYTES(142)
        LowerPWMReason(SlaveNum) = BYTES(143)
        StartMode(SlaveNum) = BYTES(144)
        RFailReason(SlaveNum) = BYTES(145)
    End Sub
#End Region

End Class 'MainForm
