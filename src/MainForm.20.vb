' Refreshes the main form's technical and status display for one slave and turns numeric device
' codes into readable text. UpdateTechnical, UpdateButtons, PowerStatus and ErrorTXT read
' per-slave arrays indexed by the SlaveNum passed in. UpdateMenu and UpdateButtons also read
' form-wide flags such as SendCode, PresetBusy and CommandBusy to decide what the user may click.
' UpdateMenu reads saved settings under RegTitle to add or remove tabs and to show developer, OEM
' and technical items. The battery loaders fill the battery type list and the cut-off list, which
' is a stepped voltage range with one entry marked as recommended.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports DT = System.DateTime
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Devices
Imports System.IO.Compression
Imports System.Threading


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Built once per form and reused on every UpdateTechnical call, so each refresh assigns the
    ''' same font object instead of creating a new one. Size 10 is in pixels, not points.
    ''' </summary>
    Private TempLabelFont As New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))

    ''' <summary>
    ''' Copies one slave's readings into the technical tab's labels, formatting each value with its
    ''' unit. It also recomputes the form-level MAXPWMDUTY from that slave's preset, and ends by
    ''' refreshing the calibration window when that window is showing.
    ''' </summary>
    Public Sub UpdateTechnical(ByVal SlaveNum As Short)
        MaxCellOUT.Text = Format(MaxCellVolts(SlaveNum), "0.000V")
        ' The fuel indicator can show only in modes other than 0 and 99, and only while CDComplete
        ' is zero. The 0 assigned in the other branch converts to False.
        If Mode(SlaveNum) <> 0 And Mode(SlaveNum) <> 99 And CDComplete(SlaveNum) = 0 Then
            GenerateFuelOUT.Visible = GenerateFuel(SlaveNum)
        Else
            GenerateFuelOUT.Visible = 0
        End If
        HighTempOUT.Visible = HighTemp(SlaveNum)

        VRAmpsOUT.Text = Format(VRAmps(SlaveNum), "0.00") & "A"
        ' Volts are scaled to millivolts for display, e.g. 0.0125 becomes 12.5 mV.
        NDFallBackOUT.Text = Format(NDFallBackVolts(SlaveNum) * 1000, "0.0 mV")
        DschPWMOUT.Text = Format(DSCHPWM(SlaveNum), "0")

        RawAmpsADCOUT.Text = Format(RawAmpsADC(SlaveNum), "0")
        RegenVSetOUT.Text = Format(RegenVSet(SlaveNum), "0.00V")
        StartSupplyOUT.Text = Format(StartSupply(SlaveNum), "0.00") & "V"
        MeasuredDutyOUT.Text = Format(MeasuredDuty(SlaveNum), "0.0") & "%"
        VDropOUT.Text = Format(NegVDrop(SlaveNum), "0.00V") & "   " & Format(PosVDrop(SlaveNum), "0.00V")
        BattNegOUT.Text = Format(BattNeg(SlaveNum), "0.00V")

        Debug216OUT.Text = Format(Debug2(SlaveNum), "0")
        Debug316OUT.Text = Format(Debug3(SlaveNum), "0")
        PresetOUT.Text = Format(Preset(SlaveNum), "0")
        MenuOUT.Text = Format(ScreenNumber(SlaveNum), "0")
        FuelOffsetOUT.Text = Format(FuelOffset(SlaveNum), "0mV")

        ' Amps are shown as whole milliamps, e.g. 0.2504 becomes 250mA.
        SlowAvgAmpsOUT.Text = Format(SlowAvgAmps(SlaveNum) * 1000, "0mA")

        LSupplyOUT.Text = Format(LSupplyVolts(SlaveNum), "0.00V")
        Debug16OUT.Text = Format(Debug1(SlaveNum), "0")
        ' Mirrors whatever text SupplyMOUT currently holds rather than formatting a value, so both
        ' labels show the same figure.
        SupplyOUT2.Text = SupplyMOUT.Text
        StartFuelOUT.Text = Format(StartFuel116(SlaveNum), "0")
        ' Without a positive battery reading the label is cleared, so older text does not stay on
        ' screen.
        If HasBattPos(SlaveNum) Then
            BattPosOUT.Text = Format(BattPosVolts(SlaveNum), "0.000") & " V  " & Format(CheckPack1Volts(SlaveNum) * 1000, "0") & " mV"
        Else
            BattPosOUT.Text = ""
        End If
        ' Three counts joined by slashes, in this order: AMPSADCS, CSET, DSET.
        AmpsADCOUT.Text = Format(AMPSADCS(SlaveNum), "0") & " / " & Format(CSET(SlaveNum), "0") & " / " & Format(DSET(SlaveNum), "0")

        ' BadFramesCRC and BadFrames are not indexed by slave, so this label shows the same
        ' counters whichever slave is displayed.
        BadFramesCRCOUT.Text = Format(BadFramesCRC, "0") & "  " & Format(BadFrames, "0")

        ' The threshold depends on the frequency value of the slave's current preset. For values
        ' other than 0 to 3 no case matches, and MAXPWMDUTY keeps whatever it held before; the
        ' percentage below then uses that older value.
        Select Case LoadFrequencyVal(Preset(SlaveNum))
            Case 0
                MAXPWMDUTY = 61036
            Case 1
                MAXPWMDUTY = 63286
            Case 2
                MAXPWMDUTY = 64411
            Case 3
                MAXPWMDUTY = 10000
        End Select
        ' Duty values below the threshold display as 100%. At or above it, the percentage falls
        ' linearly from 100% at MAXPWMDUTY to 0% at 65536. For example, with MAXPWMDUTY 10000 and
        ' PWMDUTY 37768: (65536 - 37768) * 100 / (65536 - 10000) = 2776800 / 55536 = 50%.
        If PWMDUTY(SlaveNum) < MAXPWMDUTY Then
            PWMOUT.Text = Format(PWM(SlaveNum), "0") & "  100%"
        Else
            PWMOUT.Text = Format(PWM(SlaveNum), "0") & "  " & Format(CDbl(((65536 - PWMDUTY(SlaveNum)) * 100) / (65536 - MAXPWMDUTY)), "0") & "%"
        End If
        ' Linear conversion of the raw reading to Celsius, then to Fahrenheit. For a reading of
        ' 1638: 2.5 * 1638 / 4095 = 1.0, and (1.0 - 0.986) / 0.00355 ≈ 3.94 °C. Times 9/5 plus 32
        ' gives about 39.1, so the label shows 39°F followed by the raw 1638.
        Dim CPUTempC As Single = CSng(((2.5 * CPUTempADC(SlaveNum) / 4095) - 0.986) / (0.00355))
        Dim CPUTempF As Single = CPUTempC * 9 / 5 + 32
        TempOUT.Text = Format(CPUTempF, "0") & "°F " & Format(CPUTempADC(SlaveNum), "0")

        CellsOUT.Text = Format(CH1CELLS(SlaveNum), "0")
        ' The caption's text, colour and font are reset on every refresh, so any earlier change to
        ' them is overwritten each time.
        TempLabel.Text = "Temp ="
        TempLabel.ForeColor = SystemColors.WindowText
        TempLabel.Font = TempLabelFont

        Dim Bits(16) As Boolean
        Dim LVin As Single
        ' The array returned by Inttobin replaces the one declared above. Only the entry at index
        ' 4 is used, and it chooses which supply reading LVin is measured against.
        Bits = Inttobin(EEPROM(85))
        ' When the bit is set, LVin compares the live supply with LSupplyVolts. When it is clear,
        ' LVin compares the supply recorded as StartSupply.
        If Bits(4) Then
            LVin = SupplyVolts(SlaveNum) - LSupplyVolts(SlaveNum)
        Else
            LVin = StartSupply(SlaveNum) - LSupplyVolts(SlaveNum)
        End If
        ' The label is written only when the difference is smaller than 6 V in size; otherwise it
        ' keeps its previous text. The value shown is always SupplyVolts minus LSupplyVolts,
        ' whichever reading the bit chose for the test. For example, with the bit clear,
        ' StartSupply 24.0 and LSupplyVolts 17.5, the difference is 6.5, which is not below 6, so
        ' the label is not changed.
        If System.Math.Abs(LVin) < 6 Then
            LVinOUT.Text = Format(SupplyVolts(SlaveNum) - LSupplyVolts(SlaveNum), "0.00") & " V"
        End If
        ' Calibration figures are refreshed only while their window is visible, so each technical
        ' update also updates that window.
        If CalibrationWin.Visible Then ShowCalibration()
    End Sub
    ''' <summary>
    ''' Returns one line describing why output power is limited. Select Case True takes the first
    ''' true case, so case order sets priority: ReduceAmps, then SafetyChg, then LowerPWMReason 1 to
    ''' 16, then the auto-amps check, and only then reason 0. A reason outside 0 to 16, with the
    ''' auto-amps check false, gives Unknown.
    ''' </summary>
    Public Function PowerStatus(ByVal SlaveNum As Short) As String
        PowerStatus = ""
        Select Case True
            Case ReduceAmps(SlaveNum) = True
                PowerStatus = "Low Volt Restore"
            Case SafetyChg(SlaveNum) = True
                PowerStatus = "Safety Charge"
            Case LowerPWMReason(SlaveNum) = 1 'SUPPLYLIMIT
                PowerStatus = "Reduced (Supply Limit)"
            Case LowerPWMReason(SlaveNum) = 2 'MAXINPUTLIMIT
                PowerStatus = "Maximum (Max Input Limit)"
            Case LowerPWMReason(SlaveNum) = 3 'CELLSUMERROR
                PowerStatus = "Reduced (Cell Sum Error)"
            Case LowerPWMReason(SlaveNum) = 4 'SUPPLYNOISE
                PowerStatus = "Reduced (Supply Noise)"
            Case LowerPWMReason(SlaveNum) = 5 'REDUCEDAUTOAMPS
                PowerStatus = "Reduced (High Temp)"
            Case LowerPWMReason(SlaveNum) = 6 'LOWVOLTAGECELL
                PowerStatus = "Reduced (Low Voltage)"
            Case LowerPWMReason(SlaveNum) = 7 'CONSTANTVOLTAGE
                PowerStatus = "Normal (C.V. Output)"
            Case LowerPWMReason(SlaveNum) = 8 'REDUCEDDSCHAMPS
                PowerStatus = "Dsch. Reduced (100W Max)"
            ' Reasons 9 and 11 produce the same text, so the label cannot tell them apart.
            Case LowerPWMReason(SlaveNum) = 9 'REDUCEDTEMPDSCHAMPS
                PowerStatus = "Dsch. Reduced (High Temp)"
            Case LowerPWMReason(SlaveNum) = 10 'REDUCEDMAXSUPPLY
                PowerStatus = "Dsch. Reduced (Max Supply)"
            Case LowerPWMReason(SlaveNum) = 11 'REDUCEDHIGHTEMP
                PowerStatus = "Dsch. Reduced (High Temp)"
            Case LowerPWMReason(SlaveNum) = 12 'CELLERROR
                PowerStatus = "Dsch. Reduced (Cell Error)"
            Case LowerPWMReason(SlaveNum) = 13 'VOLTLIMIT
                PowerStatus = "Dsch. Reduced (Volt Limit)"
            Case LowerPWMReason(SlaveNum) = 14 'BELOWAVGCELL
                PowerStatus = "Dsch. Reduced (Below Avg.)"
            Case LowerPWMReason(SlaveNum) = 15 'ABOVEAVGCELL
                PowerStatus = "Reduced (Above Avgerage)"
            Case LowerPWMReason(SlaveNum) = 16 'LVSUPPLYREDUCTION
                PowerStatus = "Reduced for Low Supply V."
            ' Reached only when LowerPWMReason is not 1 to 16, and all five conditions must hold.
            ' The last condition counts SetAmps within 0.1 A of the preset's maximum auto amps as
            ' at the maximum. For example, a maximum of 5.0 and SetAmps of 4.95 differ by 0.05, so
            ' this case wins even when the reason is 0. And does not short-circuit, so every
            ' preset lookup is evaluated.
            Case Mode(SlaveNum) = 6 And LoadAutoChgRateVal(Preset(SlaveNum)) > 0 And LoadMaxAutoChgRateVal(Preset(SlaveNum)) > 0 And LoadUseFuelVal(Preset(SlaveNum)) = 1 And System.Math.Abs(LoadMaxAutoAmpsVal(Preset(SlaveNum)) - SetAmps(SlaveNum)) < 0.1
                PowerStatus = "Max Auto Amps Reached"

            ' Reason 0 reads as normal only if the auto-amps case above did not match.
            Case LowerPWMReason(SlaveNum) = 0 'NOTLOWERED
                PowerStatus = "Normal (No Limiting)"
            Case Else
                PowerStatus = "Unknown"
        End Select

    End Function
    ''' <summary>
    ''' Maps a switch-over code to text. Codes other than 1 to 4 keep the default message set first.
    ''' </summary>
    Public Function PrintRFailReason(ByVal X As Short) As String
        PrintRFailReason = "Switched to Internal Discharge"
        Select Case True
            Case X = 1
                PrintRFailReason = "Switched to Int. Disch. (Supply V. Rise Too Fast)"
            Case X = 2
                PrintRFailReason = "Switched to Int. Disch. (Amps less than 25% of SetPoint)"
            Case X = 3
                PrintRFailReason = "Switched to Int. Disch. (Exp. Channel is Internal)"
            Case X = 4
                PrintRFailReason = "Switched to Int. Disch. (Primary Channel is Internal)"
        End Select
    End Function
    ''' <summary>
    ''' Syncs menu items, tabs and developer options with the open windows, busy flags, clipboard
    ''' presets and saved settings. Every tab change checks ContainsKey first, so repeated calls
    ''' never add a tab twice or remove one that is absent.
    ''' </summary>
    Private Sub UpdateMenu()
        Dim ICount As Integer = Me.DataSetChg.Data.Rows.Count
        ViewGraphs.Checked = GraphsWin.Visible
        ViewCalibration.Checked = CalibrationWin.Visible
        ' Firmware update is offered only when no code send, preset transfer, command or firmware
        ' scan is in progress.
        UpdateFirm.Enabled = Not SendCode And Not PresetBusy And Not CommandBusy And Not ScanFirmware
        CommList.Enabled = Not ScanFirmware
        ' Export needs at least two data rows.
        FileExport.Enabled = Me.DataSetChg.Data.Rows.Count > 1

        ' A copied preset takes precedence over a cut one if both numbers are above zero. With
        ' neither, paste is disabled and its caption is reset.
        Select Case True
            Case CopyPreset > 0
                EditPaste.Text = "&Paste " & PresetNumText2(CopyPreset) & " to " & PresetNumText2(PresetSelected)
                EditPaste.Enabled = True
            Case CutPreset > 0
                EditPaste.Enabled = True
                EditPaste.Text = "&Paste " & PresetNumText2(CutPreset) & " to " & PresetNumText2(PresetSelected)
            Case Else
                EditPaste.Text = "&Paste Preset"
                EditPaste.Enabled = False
        End Select


        ' An empty saved WebEdit password removes the web tab; any non-empty value adds it back.
        If GetSetting(RegTitle, "config", "WebEdit Password", "") = "" Then
            If ChargerTabs.Controls.ContainsKey("TabWeb") Then ChargerTabs.Controls.Remove(TabWeb)
        Else
            If ChargerTabs.Controls.ContainsKey("TabWeb") = 0 Then ChargerTabs.Controls.Add(TabWeb)
        End If

        ' Only one exact stored value turns on developer mode. For every other value, the save
        ' button and the statistics items on the graphs window are hidden. The statistics items
        ' are not made visible again here when the mode is on.
        If GetSetting(RegTitle, "config", "WebEdit Password", "") = "ALLOW WEBEDIT" Then
            ShowWebDeveloper = True
            SaveWebBut.Visible = True
        Else
            ShowWebDeveloper = False
            SaveWebBut.Visible = False
            GraphsWin.ViewStatistics.Visible = False
            GraphsWin.StatisticsSeparator.Visible = False
        End If

        ' The OEM label shows the stored value followed by OEM, e.g. a stored ABC displays as ABC
        ' OEM. The label is hidden when the setting is empty.
        OEMPassword = GetSetting(RegTitle, "config", "OEM Password", "")
        If OEMPassword = "" Then
            OEMPasswordOUT.Visible = False
        Else
            OEMPasswordOUT.Text = OEMPassword & " OEM"
            OEMPasswordOUT.Visible = True
        End If


        ' The technical tabs and options appear only when the stored technical password equals a
        ' fixed value, compared case-sensitively; the default Blank does not match. Otherwise the
        ' same five tabs are removed and the options hidden, so ShowTechnical follows the setting
        ' after each call.
        If GetSetting(RegTitle, "config", "Technical Password", "Blank") = "monolisa8" Then
            ShowTechnical = True
            If ChargerTabs.Controls.ContainsKey("TabTechnical") = 0 Then ChargerTabs.Controls.Add(TabTechnical)
            If ChargerTabs.Controls.ContainsKey("TabData") = 0 Then ChargerTabs.Controls.Add(TabData)
            If ChargerTabs.Controls.ContainsKey("TabInfo") = 0 Then ChargerTabs.Controls.Add(TabInfo)
            If ChargerTabs.Controls.ContainsKey("TabErrorLog") = 0 Then ChargerTabs.Controls.Add(TabErrorLog)
            If ChargerTabs.Controls.ContainsKey("TabPCErrorLog") = 0 Then ChargerTabs.Controls.Add(TabPCErrorLog)
            OptionsChecksumOUT.Visible = True
            Show4Decimals.Visible = True
            CellDisplayOptions.Visible = True
            CalOscillator.Visible = True
            FileBackupLibrary.Visible = True
        Else
            ShowTechnical = False
            If ChargerTabs.Controls.ContainsKey("TabTechnical") Then ChargerTabs.Controls.Remove(TabTechnical)
            If ChargerTabs.Controls.ContainsKey("TabData") Then ChargerTabs.Controls.Remove(TabData)
            If ChargerTabs.Controls.ContainsKey("TabInfo") Then ChargerTabs.Controls.Remove(TabInfo)
            If ChargerTabs.Controls.ContainsKey("TabErrorLog") Then ChargerTabs.Controls.Remove(TabErrorLog)
            If ChargerTabs.Controls.ContainsKey("TabPCErrorLog") Then ChargerTabs.Controls.Remove(TabPCErrorLog)

            OptionsChecksumOUT.Visible = False
            Show4Decimals.Visible = False
            CellDisplayOptions.Visible = False
            CalOscillator.Visible = False
            FileBackupLibrary.Visible = False
        End If

        ' Calibration is offered in technical mode, or when the setting matches a second value
        ' compared after UCase, so any letter case of that value works. This only makes the item
        ' visible; it is not hidden again here.
        If UCase(GetSetting(RegTitle, "config", "Technical Password", "Blank")) = "METER" Or ShowTechnical Then
            ViewCalibration.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Enables, disables and relabels the action buttons for one slave. Lost data (NoDataCNT at or
    ''' past NoDataMAX) counts as busy, as do preset transfers, code sends, commands and start
    ''' updates.
    ''' </summary>
    Private Sub UpdateButtons(ByVal SlaveNum As Short)
        Dim DeviceBusy As Boolean = False
        Dim DeviceBusyNo3wire As Boolean = False
        If NoDataCNT >= NoDataMAX Or PresetBusy = True Or CommandBusy = True Or SendCode = True Or StartUpdateBusy Then
            DeviceBusy = True
        End If
        ' Same test without CommandBusy. Start/stop, preset selection and preset editing therefore
        ' stay usable while a command runs, but update, restore and library actions do not.
        If NoDataCNT >= NoDataMAX Or PresetBusy = True Or SendCode = True Or StartUpdateBusy Then
            DeviceBusyNo3wire = True
        End If

        SaveErrorBut.Enabled = (Me.DataSetLog.ErrorLog.Rows.Count > 0)
        CountErrorBut.Enabled = (Me.DataSetLog.ErrorLog.Rows.Count > 0)
        Dim WebExists As Boolean = False
        If Me.DataSetWeb.WebPresets.Rows.Count > 0 Then WebExists = True
        SaveWebBut.Enabled = WebExists
        DownloadPresetsBut.Enabled = Not SendCode
        DownloadErrorsBut.Enabled = Not SendCode
        Dim Chartexists As Boolean = False
        ' Graph upload needs web presets and more than 10 data rows.
        If Me.DataSetChg.Data.Rows.Count > 10 Then Chartexists = True
        UploadGraph.Enabled = WebExists And Chartexists
        ' Cancel depends only on unsaved changes; Update also needs the device not to be busy.
        CancelBut.Enabled = OptionsChanged Or PresetsChanged

        UpdateBut.Enabled = (OptionsChanged Or PresetsChanged) And Not DeviceBusy
        FactoryRestore.Enabled = Not DeviceBusy
        UpdateLibrary.Enabled = Not DeviceBusy

        CurrentPresetOUTL1.Enabled = Not DeviceBusyNo3wire
        CurrentPresetOUTL2.Enabled = Not DeviceBusyNo3wire
        ' While SkipButtonUpdateCNT is non-zero, the start/stop button's enabled state is left
        ' alone, but its caption and colour below still update. When the state is evaluated, the
        ' button is also off in mode 10, while the start window shows, and while waiting for a
        ' preset.
        If SkipButtonUpdateCNT = 0 Then
            StartStopBut.Enabled = (Not DeviceBusyNo3wire) And (Mode(SlaveNum) <> 10) And Not StartWin.Visible And Not WaitForPreset
        End If
        EditPresetBut.Enabled = Not DeviceBusyNo3wire
        ' Lost data shows START even if the last mode received was running. Mode 99 shows RESET,
        ' and every other mode shows STOP.
        Select Case True
            Case Mode(SlaveNum) = 0 Or NoDataCNT >= NoDataMAX
                StartStopBut.Text = "START"
                StartStopBut.ForeColor = Color.DarkGreen
            Case Mode(SlaveNum) = 99
                StartStopBut.Text = "RESET"
                StartStopBut.ForeColor = SystemColors.WindowText
            Case Else
                StartStopBut.Text = "STOP"
                StartStopBut.ForeColor = Color.Red
        End Select
        ' Notes are available only once the data set has an info row.
        GraphsWin.Notes.Enabled = (Me.DataSetChg.Info.Rows.Count > 0)
    End Sub
    ''' <summary>
    ''' Converts a device error code to display text. Codes with no case, such as 53 to 77 or 160 to
    ''' 199, leave the result empty, so the check at the end returns the number itself.
    ''' </summary>
    Public Function ErrorTXT(ByVal Code As Short, ByVal SlaveNum As Short) As String
        ErrorTXT = ""
        Select Case Code

            Case 1
                ErrorTXT = "Increase Supply"
            Case 2
                ErrorTXT = "Supply Less than 10V"
            Case 3
                ErrorTXT = "Supply Above 32 volts"
            Case 4
                ErrorTXT = "Supply Unstable"
            Case 5
                ErrorTXT = "Preset not for 8S"
            Case 6
                ErrorTXT = "Bad Preset Version"
            Case 7
                ErrorTXT = "NiCd Amps HiTemp"
            Case 8
                ErrorTXT = "Possible Series Chargers"
            Case 9
                ErrorTXT = "Preset Library Empty"
            Case 10
                ErrorTXT = "Low Voltage Cell"
            Case 11
                ErrorTXT = "Preset is Hidden"
            Case 12
                ErrorTXT = "Reverse Polarity"
            Case 13
                ErrorTXT = "Preset is Empty"
            Case 14
                ErrorTXT = "ENTER not Pressed"
            Case 15
                ErrorTXT = "System SOFTSTART"
            Case 16
                ErrorTXT = "Preset is Locked"
            Case 17
                ErrorTXT = "Cells No Add Up"
            Case 18
                ErrorTXT = "Max Cells Error"
            Case 19
                ErrorTXT = "No Pack"
            Case 20
                ErrorTXT = "Bad Cell Count"
            Case 21
                ErrorTXT = "Bad Expansion Channel Number"
            Case 22
                ErrorTXT = "Cells Exceeded"
            Case 23
                ErrorTXT = "Un-Bal. Only"
            Case 24
                ErrorTXT = "Charge Timeout"
            Case 25
                ErrorTXT = "Cell Count Changed"
            Case 26
                ErrorTXT = "NiCd Detected"
            Case 27
                ErrorTXT = "Cells Count not Correct"

            Case 28
                ErrorTXT = "Cell Over Voltage"
            Case 29
                ErrorTXT = "High Temperature"
            Case 30
                ErrorTXT = "Supply Increased 33%"
            Case 31
                ErrorTXT = "Expansion Channel Comm. Error"
            Case 32
                ErrorTXT = "Safety Charge Stop"
            Case 33
                ErrorTXT = "Low Dsch. Volts"
            Case 34
                ErrorTXT = "Wrong Cell Count"
            Case 35
                ErrorTXT = "Supply V. down 37%"
            Case 36
                ErrorTXT = "Supply < Low Limit"
            Case 37
                ErrorTXT = "Options Corrupt"
            Case 38
                ErrorTXT = "High Node V. Drop"
            Case 39
                ErrorTXT = "Expansion Ch. Comm. Error"
            Case 40
                ErrorTXT = "Node Over Amps"
            Case 41
                ErrorTXT = "1 Master allowed"
            Case 42
                ErrorTXT = "Error on Expansion Ch."
            Case 43
                ErrorTXT = "Error on Master"
            Case 44
                ErrorTXT = "Banana Over Amps"
            Case 45
                ErrorTXT = "WDT System Reset"
            Case 46
                ErrorTXT = "SVS System Reset"
            Case 47
                ErrorTXT = "Bananas Removed"
            Case 48
                ErrorTXT = "Negative Amps"
            Case 49
                ErrorTXT = "Charge not Allowed"
            Case 50
                ErrorTXT = "Cell Too High or Low"
            Case 51
                ErrorTXT = "Pack Below 3.0V"
            Case 52
                ErrorTXT = "Low Volt (Replace Bad Pack)"
            Case 78
                ErrorTXT = "High Voltage When off"
            Case 79
                ErrorTXT = "CH1 Cell Count out of Range"
            Case 80
                ErrorTXT = "Regen High Volt is corrupt"
            Case 81
                ErrorTXT = "CHSNUMBER stuck in a loop"
            Case 82
                ErrorTXT = "Amps Out of Range"
            Case 83
                ErrorTXT = "Low Supply Volt is corrupt"
            Case 84
                ErrorTXT = "Regen and Charge are Enabled"
            Case 85
                ErrorTXT = "Amps Negative in Charge"
            Case 86
                ErrorTXT = "Amps Positive in Dischage"
            Case 87
                ErrorTXT = "Regen with no Discharge"
            Case 88
                ErrorTXT = "AMPSDSCHRANGE in Charge Mode"
            Case 89
                ErrorTXT = "Supply Battery has changed"
            Case 90
                ErrorTXT = "Unknown Screen Number"

            Case 92
                ErrorTXT = "Mux Number Error"
            Case 93
                ErrorTXT = "Calibration Checksum is Bad"
            Case 94
                ErrorTXT = "Bad EEPROM Write"
            Case 95
                ErrorTXT = "Bypass Overvolt"
            Case 96
                ErrorTXT = "PWM Ratio Too High"
            Case 97
                ErrorTXT = "Amps were not read on Startup"
            Case 98
                ErrorTXT = "P_RAMPRESET not Master"
            Case 99
                ErrorTXT = "Bad Mode Number"
            Case 100
                ErrorTXT = "Temp Out of Range"

            Case 105
                ErrorTXT = "Preset not Validated"
            Case 106
                ErrorTXT = "Preset number out of Range"
            Case 107
                ErrorTXT = "Charge Timeout out of Range"
            Case 108
                ErrorTXT = "Preset Loaded while Charging"
            Case 109
                ErrorTXT = "Charge Termination Unknown"
            Case 110
                ErrorTXT = "Exp. Ch. found in Mode 30"
            Case 111
                ErrorTXT = "Preset Cell OverVolts too High"
            Case 112
                ErrorTXT = "MEASUREDDUTY > 1024"
            Case 113
                ErrorTXT = "Charge PWM not Regulating"
            Case 114
                ErrorTXT = "Bad Preset Checksum while Running"
            Case 115
                ErrorTXT = "Bad Preset Checksum on Start"
            Case 116
                ErrorTXT = "Bad Ram Checksum on Start"
            Case 117
                ErrorTXT = "Bad Segment Checksum on Start"
            Case 118
                ErrorTXT = "Bad Segment Checksum Running"
            Case 119
                ErrorTXT = "Banans Connected while charging"
            Case 120
                ErrorTXT = "Cell Count not Verified"
            Case 121
                ErrorTXT = "Shunt FET off while Chg./Dsch."
            Case 122
                ErrorTXT = "Unknown Chemistry"
            Case 123
                ErrorTXT = "No Charge Screens to Show"
            Case 124
                ErrorTXT = "Bad Run Screen Number"
            Case 125
                ErrorTXT = "Cell Count is Zero"
            Case 126
                ErrorTXT = "Recursive Overflow"
            Case 127 'DISCHARGEMODETIMEOUT
                ErrorTXT = "Discharge Mode Timeout"
            Case 128 'PEEKDETECTPAST15MIN
                ErrorTXT = "Peek Detect set past 15 minutes"
            Case 129 'NICDNEEDFALLBACK
                ErrorTXT = "NiCd Chem must use FallBack"

            Case 130 'LITHIUMNOFALLBACK
                ErrorTXT = "Lithium chem must not use FallBack"
            Case 131 'OSCILLATORCALNOTSET
                ErrorTXT = "Oscillator Calibration Erased"
            Case 132 'AMPSCALNOTSET
                ErrorTXT = "Bad Amps Calibration"
            Case 133 'PWMDUTYCYCLETOOLOW
                ErrorTXT = "PWM Duty cycle Too Low"
            Case 134 'BADEXPANSIONOPTIONS
                ErrorTXT = "Bad Options on Exp. Ch."
            Case 135 'ZEROAMPSPWMTOOHIGH
                ErrorTXT = "Zero Amps PWM Too High"
            Case 136 'CHARGEANDDSCHENABLED
                ErrorTXT = "Charge and Discharge Enabled"
            Case 137 'BADPRESETCHECKSUMINRAM
                ErrorTXT = "Bad Preset Checksum in Ram "
            Case 138 ''DSCHARINGAMPSPOSITIVE
                ErrorTXT = "Discharge Amps are Positive"

            Case 139 ''DSCHARGINGTOOMANYAMPS
                ErrorTXT = "Discharge over 120 Watts"
            Case 140
                ErrorTXT = "Charge A. Set Too Low"
            Case 141 'CELLDETECTIONMINISZERO
                ErrorTXT = "Cell Detection Min is Zero"

            Case 142
                ErrorTXT = "No Prev Charge Screens to Show"

            Case 143 'CHARGEVOLTCORRUPT
                ErrorTXT = "Corrupt Charge Voltage"
            Case 144 'COPYPRESETERROR
                ErrorTXT = "Copy Preset Error"
            Case 145  'DSCHSETAMPSOUTOFRANGE
                ErrorTXT = "Discharge Set Amps Out of Range"
            Case 146 'DSCHCUTOFFVOLTSERROR
                ErrorTXT = "Discharge Cutoff Volts Error"
            Case 147 'DSCHANDBYPASSENABLED
                ErrorTXT = "Discharge and Bypass are Enabled"
            Case 149 'BYPANDDSCHATSAMETIME
                ErrorTXT = "Bypass and Discharge @ Same Time"
            Case 151 'PWMOUT16ISZERO
                ErrorTXT = "PWMOUT16 is Zero"
            Case 152 'FREQUENCYOCHANGED
                ErrorTXT = "Switching Frequency Changed"
            ' Codes 153 and 158 return the literal text Available. Because that text is not empty,
            ' the check at the end does not replace it with the number.
            Case 153
                ErrorTXT = "Available"
            Case 154 'BADEXPPRESETCRC
                ErrorTXT = "Bad Expansion Ch. Preset CRC"
            Case 155 'EXPSTARTERROR1
                ErrorTXT = "Exp. Ch. Start Error 1"
            Case 156 'NETBUFFERFULL
                ErrorTXT = "Network Buffer Full"
            Case 157 'UNKNOWNNETBUFFER
                ErrorTXT = "Unknown NETBUFFER Command"
            Case 158
                ErrorTXT = "Available"
            Case 159 'NEGDSCHOVERCURRENT
                ErrorTXT = "Discharge Over Current"

            ' Codes 200 to 210 report memory dumps. Code 203 is the manual dump; the others name a
            ' location number.
            Case 200 'MEMDUMPLOC0
                ErrorTXT = "Memory Dump Location 0"
            Case 201 'MEMDUMPLOC1
                ErrorTXT = "Memory Dump Location 1"
            Case 202 'MEMDUMPLOC2
                ErrorTXT = "Memory Dump Location 2"
            Case 203 'MANUALMEMDUMP
                ErrorTXT = "Manual Memory Dump"
            Case 204 'MEMDUMPLOC4
                ErrorTXT = "Memory Dump Location 4"
            Case 205 'MEMDUMPLOC5
                ErrorTXT = "Memory Dump Location 5"
            Case 206 'MEMDUMPLOC6
                ErrorTXT = "Memory Dump Location 6"
            Case 207 'MEMDUMPLOC7
                ErrorTXT = "Memory Dump Location 7"
            Case 208 'MEMDUMPLOC8
                ErrorTXT = "Memory Dump Location 8"
            Case 209 'MEMDUMPLOC9
                ErrorTXT = "Memory Dump Location 9"
            Case 210 'MEMDUMPLOC10
                ErrorTXT = "Memory Dump Location 10"
            Case Else

        End Select

        If ErrorTXT = "" Then

            ' Unlisted codes, including 153 and 158 which read "Available" above, fall back to the
            ' number passed in Code.
            ErrorTXT = Format(Code, "0")
        End If
    End Function
    
    ''' <summary>
    ''' Splits EEPROM(c) into high and low byte values stored in the parallel arrays. For 1000:
    ''' Int(1000 / 256) = 3, and 1000 - 3 * 256 = 232. Int rounds down, so -1 gives a high part of
    ''' -1 and a low part of 255.
    ''' </summary>
    Public Sub CalcEEPROMHL(ByVal c As Integer)
        EEPROMmsb(c) = CShort(VB.Int(EEPROM(c) / 256))
        EEPROMlsb(c) = CShort(EEPROM(c) - (EEPROMmsb(c) * 256))
    End Sub

    ''' <summary>
    ''' The two check boxes work as a pair in which exactly one is checked, and each handler sets
    ''' the other to the opposite. The returning assignment sets a value the box already has, so no
    ''' further CheckedChanged event is raised and the handlers do not loop.
    ''' </summary>
    Private Sub SupplyEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplyEnabled.CheckedChanged
        BatteryEnabled.Checked = Not SupplyEnabled.Checked
    End Sub

    Private Sub BatteryEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatteryEnabled.CheckedChanged
        SupplyEnabled.Checked = Not BatteryEnabled.Checked
    End Sub
    ''' <summary>
    ''' Replaces the type list with the seven type names in fixed order, so each item's index is its
    ''' position here, 0 to 6.
    ''' </summary>
    Private Sub LoadBatteryTypeRange()
        Dim BatteryList() As String = {B0Type, B1Type, B2Type, B3Type, B4Type, B5Type, B6Type}
        BatteryTypeList.Items.Clear()
        BatteryTypeList.Items.AddRange(BatteryList)
    End Sub
    ''' <summary>
    ''' Fills the cut-off list with voltages from VMinBatt up to VstdBatt in steps of
    ''' BalanceStartVoltsStp, marking the entry at VfloatBatt as recommended. BalanceStartVoltsStp
    ''' must be positive, or the loop never ends.
    ''' </summary>
    Private Sub LoadBatteryCutOffRange(ByVal BType As Short, ByVal ShowRec As Boolean)
        Dim BatteryList(0) As String
        Dim RecBattVolts As String = ""
        Dim VstdBatt As Single
        Dim VMinBatt As Single
        Dim VfloatBatt As Single

        Dim ZeroVoltStart As Single
        Dim ZeroVoltEnd As Single
        Dim Index As Short = 0
        Dim i As Single
        ' Every case assigns the same values as these defaults. All types, including values
        ' outside 1 to 6, therefore give 10 V to 12.5 V with 11 V recommended.
        VMinBatt = 10
        VfloatBatt = 11
        VstdBatt = 12.5
        Select Case BType
            Case 1 'BMS
                VMinBatt = 10 : VfloatBatt = 11 : VstdBatt = 12.5
            Case 2 'LiFePO4
                VMinBatt = 10 : VfloatBatt = 11 : VstdBatt = 12.5
            Case 3 'LiFePO4 1/4
                VMinBatt = 10 : VfloatBatt = 11 : VstdBatt = 12.5
            Case 4  'PbA Gel
                VMinBatt = 10 : VfloatBatt = 11 : VstdBatt = 12.5
            Case 5  'PbA Gel Deep Cyl.
                VMinBatt = 10 : VfloatBatt = 11 : VstdBatt = 12.5
            Case 6 'PbA Flooded Deep Cyl.
                VMinBatt = 10 : VfloatBatt = 11 : VstdBatt = 12.5
        End Select
        ZeroVoltStart = VMinBatt
        ' The extra 0.01 lets the top value through even when repeated Single additions land
        ' slightly above 12.5. With a step of 0.05 the list runs 10.00, 10.05 and so on up to
        ' 12.50, which is 51 entries, with 11.00 as the 21st.
        ZeroVoltEnd = CSng(VstdBatt + 0.01)
        i = ZeroVoltStart
        While i <= ZeroVoltEnd

            ReDim Preserve BatteryList(Index)
            ' The float entry is found within 0.001 rather than by exact equality, because the
            ' running sum is not exact. If no step lands that close, nothing is marked and
            ' RecBattVolts stays empty.
            If Math.Abs(i - VfloatBatt) < 0.001 Then
                BatteryList(Index) = Format(i, "0.00V     Recommended")
                RecBattVolts = BatteryList(Index)
            Else
                BatteryList(Index) = Format(i, "0.00V")
            End If

            Index = Index + 1
            i = i + BalanceStartVoltsStp
        End While
        BatteryCutOffList.Items.Clear()
        BatteryCutOffList.Items.AddRange(BatteryList)
        ' With ShowRec, the combo's text is set to the recommended entry, or to empty text if no
        ' entry was marked.
        If ShowRec Then BatteryCutOffList.Text = RecBattVolts
    End Sub


End Class
