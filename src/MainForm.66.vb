Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A port picked from the list is saved and opened as at Load; "Auto" opens the last port that
    ''' gave good data. Load sets the text itself before StartupDone, and an empty text opens nothing.
    ''' </summary>
    Private Sub CommList_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommList.TextChanged
        If Not StartupDone Or CommList.Text = "" Then Exit Sub
        SaveSetting(RegTitle, "config", "Viewer Serial Port", CommList.Text)
        If CommList.Text = "Auto" Then
            openport(GetSetting(RegTitle, "config", "Last Good Viewer Serial Port", "Auto"))
        Else
            openport(CommList.Text)
        End If
    End Sub

    ''' <summary>
    ''' Sends the edited options, then the edited presets. After the presets are sent they are read
    ''' back, so the loaded copy that edits are compared with is the charger's.
    ''' </summary>
    Private Sub UpdateBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateBut.Click
        UpdateBut.Enabled = False
        If OptionsChanged Then
            SaveOptions()
            If SaveInfoSegmentC() Then
                OptionsChanged = False
            Else
                MsgBox("Could not Save Options", vbExclamation + vbOKOnly, Title)
                Exit Sub
            End If
        End If
        If PresetsChanged Then
            CheckPresetErrors(PresetSelected, True)
            If PresetErrors Then
                MsgBox("Please fix the preset errors first.", MsgBoxStyle.Critical, Title)
            ElseIf SendPresetsToCharger() Then
                PresetsLoaded = False
            Else
                MsgBox("ERROR Could not save presets", vbOKOnly + vbCritical, Title)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drops the edits: the presets go back to the copy last loaded and the options to the EEPROM
    ''' image, and both are shown again.
    ''' </summary>
    Private Sub CancelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBut.Click
        Dim x As Short
        Dim y As Short
        For x = 0 To PStart(76)
            For y = 0 To 15
                PresetData(x, y) = InitPresetData(x, y)
            Next y
        Next x
        LoadAllPresets(True, False)
        If OptionsLoaded Then UpdateOptions()
    End Sub

    Private Sub FileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileOpen.Click
        ' Cancel on the save question keeps the graph that is open.
        If CheckCloseData() Then Exit Sub
        OpenDialog.InitialDirectory = FileDirectory(GetSetting(RegTitle, "config", "Data File2", ""))
        OpenDialog.FileName = ""
        OpenDialog.Filter = "Graph (*.CP8)|*.CP8|Uncompressed (*.XML)|*.XML"
        OpenDialog.FilterIndex = 1
        OpenDialog.DefaultExt = "CP8"
        OpenDialog.Title = "Open Graph"
        If OpenDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then OpenGraph(OpenDialog.FileName)
        OpenDialog.InitialDirectory = ""
        OpenDialog.FileName = ""
    End Sub

    ''' <summary>
    ''' The reverse of SaveData: a name ending in XML is read as it is, any other is uncompressed to
    ''' UnCompressedGraph first. Returns True when the graph was read into DataSetChg.
    ''' </summary>
    Function OpenGraph(ByVal FName As String) As Boolean
        Dim ErrorFound As Boolean = False
        Dim XmlFile As String = FName
        WriteStatus("Opening Graph...")
        If UCase(Microsoft.VisualBasic.Right(FName, 3)) <> "XML" Then
            XmlFile = UnCompressedGraph
            UnCompressXML(FName, XmlFile, ErrorFound)
        End If
        DataSetChg.Clear()
        If Not ErrorFound Then
            Try
                DataSetChg.ReadXml(XmlFile)
            Catch ex As Exception
                ErrorFound = True
            End Try
        End If
        DataSetChg.AcceptChanges()
        If ErrorFound Then
            MsgBox("File " & FName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
            Return False
        End If
        DFile = FName
        SaveSetting(RegTitle, "config", "Data File2", DFile)
        If DataSetChg.Info.Rows.Count > 0 Then
            GraphsWin.Notes.Text = DataSetChg.Info(0).Notes
        Else
            GraphsWin.Notes.Text = GraphsWin.NotesTxt
        End If
        GetAllMinMax(True)
        GraphsWin.Show()
        GraphsWin.BringToFront()
        GraphsWin.ShowGraphs()
        WriteStatus(ShortFileNamewEXT(FName) & " Opened")
        Return True
    End Function

    Private Sub ViewCalibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCalibration.Click
        CalibrationWin.Show()
        CalibrationWin.BringToFront()
        ShowCalibration()
    End Sub

    ''' <summary>
    ''' While Cal Oscillator is checked, CalTimer sends the Technical tab's status flags (CalX) on
    ''' each tick, whenever no other exchange has the port.
    ''' </summary>
    Private Sub CalOscillator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalOscillator.CheckedChanged
        CalTimer.Enabled = CalOscillator.Checked
    End Sub

    Private Sub CalTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalTimer.Tick
        If Not (DoWorkBusy Or CommandBusy Or PresetBusy Or SendCode) Then SetRXStatus()
    End Sub

    ''' <summary>
    ''' The choice is kept for the next start, and the preset screen is rebuilt, since the names,
    ''' locks and properties shown depend on it.
    ''' </summary>
    Private Sub AdvancedProperties_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedProperties.CheckedChanged
        SaveSetting(RegTitle, "config", "View Advanced Properties", AdvancedProperties.Checked.ToString)
        If StartupDone Then LoadAllPresets(True, False)
    End Sub

    ''' <summary>
    ''' Preset1NameL1_TextChanged for the boxes of presets 7 to 25 and T1 to T49. The box name gives
    ''' the preset and its Break label: Preset7NameL1 is preset 7 with Preset7Break, PresetT7NameL1
    ''' is preset 32 (7 + 25) with PresetT7Break.
    ''' </summary>
    Private Sub PresetNameL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Preset7NameL1.TextChanged, Preset8NameL1.TextChanged, Preset9NameL1.TextChanged, Preset10NameL1.TextChanged, Preset11NameL1.TextChanged, Preset12NameL1.TextChanged, Preset13NameL1.TextChanged, _
        Preset14NameL1.TextChanged, Preset15NameL1.TextChanged, Preset16NameL1.TextChanged, Preset17NameL1.TextChanged, Preset18NameL1.TextChanged, Preset19NameL1.TextChanged, Preset20NameL1.TextChanged, _
        Preset21NameL1.TextChanged, Preset22NameL1.TextChanged, Preset23NameL1.TextChanged, Preset24NameL1.TextChanged, Preset25NameL1.TextChanged, PresetT1NameL1.TextChanged, PresetT2NameL1.TextChanged, _
        PresetT3NameL1.TextChanged, PresetT4NameL1.TextChanged, PresetT5NameL1.TextChanged, PresetT6NameL1.TextChanged, PresetT7NameL1.TextChanged, PresetT8NameL1.TextChanged, PresetT9NameL1.TextChanged, _
        PresetT10NameL1.TextChanged, PresetT11NameL1.TextChanged, PresetT12NameL1.TextChanged, PresetT13NameL1.TextChanged, PresetT14NameL1.TextChanged, PresetT15NameL1.TextChanged, PresetT16NameL1.TextChanged, _
        PresetT17NameL1.TextChanged, PresetT18NameL1.TextChanged, PresetT19NameL1.TextChanged, PresetT20NameL1.TextChanged, PresetT21NameL1.TextChanged, PresetT22NameL1.TextChanged, PresetT23NameL1.TextChanged, _
        PresetT24NameL1.TextChanged, PresetT25NameL1.TextChanged, PresetT26NameL1.TextChanged, PresetT27NameL1.TextChanged, PresetT28NameL1.TextChanged, PresetT29NameL1.TextChanged, PresetT30NameL1.TextChanged, _
        PresetT31NameL1.TextChanged, PresetT32NameL1.TextChanged, PresetT33NameL1.TextChanged, PresetT34NameL1.TextChanged, PresetT35NameL1.TextChanged, PresetT36NameL1.TextChanged, PresetT37NameL1.TextChanged, _
        PresetT38NameL1.TextChanged, PresetT39NameL1.TextChanged, PresetT40NameL1.TextChanged, PresetT41NameL1.TextChanged, PresetT42NameL1.TextChanged, PresetT43NameL1.TextChanged, PresetT44NameL1.TextChanged, _
        PresetT45NameL1.TextChanged, PresetT46NameL1.TextChanged, PresetT47NameL1.TextChanged, PresetT48NameL1.TextChanged, PresetT49NameL1.TextChanged
        Dim PresetName As String
        Dim N As String = Mid(sender.Name, 7, Len(sender.Name) - 12)
        Dim BreakLabel As Label = PresetsPanel.Controls("Preset" & N & "Break")
        ScrollBreak(sender.Text, BreakLabel.ForeColor)
        If NameL1KeyPressed Then
            PresetName = sender.Text
            If Mid(N, 1, 1) = "T" Then SavePresetNameL1(25 + Val(Mid(N, 2)), PresetName) Else SavePresetNameL1(Val(N), PresetName)
        End If
    End Sub

    ''' <summary>True from a run's Info row until the run completes or the charger stops logging.</summary>
    Private Recording As Boolean

    ''' <summary>
    ''' Records the master's decoded frame while it is logging (the modes in which FileClose refuses
    ''' to close), unless DisableGraphing is checked. The first frame of a run adds its Info row once
    ''' CheckCloseData has offered to save the last recording; then a Data row is added every
    ''' GraphUpdateRate() seconds of the charger's timer. When the run completes or the charger
    ''' stops logging, its statistics are calculated for the web submit.
    ''' </summary>
    Private Sub RecordData()
        Select Case Mode(0)
            Case 6, 7, 8, 9, 11
            Case Else
                If Recording Then Recording = False : CalcStatistics()
                Exit Sub
        End Select
        If DisableGraphing.Checked Then Exit Sub
        If NewCycleNumber Then
            NewCycleNumber = False
            Recording = Not CheckCloseData()
            If Recording Then AddInfoRow()
        End If
        If Not Recording Then Exit Sub
        If CDComplete(0) Then Recording = False : CalcStatistics() : Exit Sub
        ' A timer that went back (a new cycle) takes a row at once.
        If ChargeSEC(0) >= GraphRefreshCNT And ChargeSEC(0) < GraphRefreshCNT + GraphUpdateRate() Then Exit Sub
        GraphRefreshCNT = ChargeSEC(0)
        AddDataRow()
        OutputLineCNT += 1
        ' The first row of a recording sets the graph's ranges afresh; later rows widen them.
        GetAllMinMax(OutputLineCNT = 1)
        If GraphsWin.Visible Then GraphsWin.ShowGraphs()
    End Sub

    ''' <summary>
    ''' The run's Info row, from the master's frame and its preset as WebSubmitCopyPreset reads a
    ''' preset; the first Data row follows on the same frame.
    ''' </summary>
    Private Sub AddInfoRow()
        Dim Info As DataSetChg.InfoRow = DataSetChg.Info.NewRow()
        Dim PData(101) As Byte
        Dim CRC32 As Long
        PresetToBytes(Preset(0), PData, CRC32)
        Info.StartDateTime = Now
        Info.SlaveNum = 0
        Info.PresetLCD = PresetNameL1Text(Preset(0))
        Info.SinglePack = Packs(0) <= 1
        Info.UseNodes = UseNodes(0)
        Info.UseFuel = UseFuel(0)
        Info.GenerateFuel = GenerateFuel(0)
        Info.Chemistry = Chem8(0)
        Info.ChgVolts = LoadChargeVoltsVal(Preset(0))
        Info.DschVolts = LoadDischargeVoltsVal(Preset(0))
        Info.Cells = CH1CELLS(0)
        Info("CRC32") = CRC32
        Info.Charger = Title
        Info.Firmware = FirmVersion / 100.0!
        Info.DataInterval = GraphUpdateRate()
        Info.PersetVer = LoadVersionVal(Preset(0))
        Info.LCD1 = RemoveSpaces(PresetChem4(Preset(0)) & PresetNameL1Text(Preset(0)))
        Info.LCD2 = PresetNameL2AutoText(Preset(0))
        Info.PresetData = PData
        DataSetChg.Info.Rows.Add(Info)
        OutputLineCNT = 0
        GraphRefreshCNT = ChargeSEC(0) - GraphUpdateRate()
    End Sub

    ''' <summary>
    ''' One row of the master's values as ConvertData left them. Cycle counts from 1 (CycleCNT holds
    ''' the cycles completed), amp-hours are in Ah (AHSUMIN / 2160 is mAh) and fuel in percent.
    ''' </summary>
    Private Sub AddDataRow()
        Dim Row As DataSetChg.DataRow = DataSetChg.Data.NewRow()
        Row.DateTime = Now
        Row.SlaveNum = 0
        Row.Cycle = CycleCNT(0) + 1
        Row.Mode = Mode(0)
        Row.SupplyVolts = SupplyVolts(0)
        Row.LSupplyVolts = LSupplyVolts(0)
        Row.SupplyAmps = SupplyAmps(0)
        Row("PWM") = PWM(0)
        Row("SecTimer") = ChargeSEC(0)
        Row.AvgCellVolts = AvgCellVolts(0)
        Row.MaxCellVolts = MaxCellVolts(0)
        Row.AvgIR = AvgIR(0)
        Row.FallBackVolts = FallBackVolts(0)
        Row.CVStarted = CVStarted(0)
        Row("SlowAmps") = SlowAvgAmps(0)
        Row.AvgAmps = AvgAmps(0)
        Row.FastAmps = AMPSADCS(0) / 600.0!
        Row.SetAmps = SetAmps(0)
        Row.AhrIN = AHSUMIN(0) / 2160000.0!
        Row.AhrOUT = AHSUMOUT(0) / 2160000.0!
        Row.PackVolts = BattPosVolts(0)
        Row.AvgPackVolts = BattPosAvgVolts(0)
        Row.Fuel1 = Fuel116(0) / 10.0!
        Row.Cell1Volts = B1Volts(0) : Row.Cell2Volts = B2Volts(0) : Row.Cell3Volts = B3Volts(0) : Row.Cell4Volts = B4Volts(0)
        Row.Cell5Volts = B5Volts(0) : Row.Cell6Volts = B6Volts(0) : Row.Cell7Volts = B7Volts(0) : Row.Cell8Volts = B8Volts(0)
        Row.Cell1IR = mOhm1(0) : Row.Cell2IR = mOhm2(0) : Row.Cell3IR = mOhm3(0) : Row.Cell4IR = mOhm4(0)
        Row.Cell5IR = mOhm5(0) : Row.Cell6IR = mOhm6(0) : Row.Cell7IR = mOhm7(0) : Row.Cell8IR = mOhm8(0)
        Row("BP1PWM") = BP1PWM(0) : Row("BP2PWM") = BP2PWM(0) : Row("BP3PWM") = BP3PWM(0) : Row("BP4PWM") = BP4PWM(0)
        Row("BP5PWM") = BP5PWM(0) : Row("BP6PWM") = BP6PWM(0) : Row("BP7PWM") = BP7PWM(0) : Row("BP8PWM") = BP8PWM(0)
        Row("Debug1") = Debug1(0)
        Row("Debug2") = Debug2(0)
        Row("Debug3") = Debug3(0)
        DataSetChg.Data.Rows.Add(Row)
    End Sub
End Class
