' Handles preset editing on the main form: choosing which preset tabs to show, importing fuel rows
' from a preset file, and building a fuel table from a charge graph. The import and the fuel table
' both write into the selected preset's slice of PresetData, starting at PStart(PresetSelected),
' and then call LoadAllPresets to refresh the display. GenerateFuelTable reads the rows of
' DataSetChg and writes through SaveFuelTableVal, SaveChgOffsetVal and SaveCustomFuelVal. It also
' uses FuelWizardWin.Command both to report failure and to decide whether to send presets to the
' charger.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'For Preset Editing

    Public Sub FilterPresetTabs()
        ' Times the tab switch so its cost shows in the log box in milliseconds.
        Dim sw As New Stopwatch
        Dim TabMode As String = ""

        sw.Start()
        ' And binds tighter than Or, and both operands are always evaluated, so the branch is
        ' taken whenever AdvancedProperties is checked, whatever ShowDeveloper holds.
        If AdvancedProperties.Checked Or AdvancedProperties.Checked And ShowDeveloper Then
            TabMode = "ShowALL  "
            ShowAllPresetTabs()
        Else
            TabMode = "PropONLY  "
            ShowOnlyPropertiesTab()
        End If
        sw.Stop()
        WriteLogBox("FilterPresetTabs " & TabMode & sw.ElapsedMilliseconds.ToString & "mS")
    End Sub

    Private Sub ImportFuelfromPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportFuelfromPreset.Click
        Dim Failed As Boolean = False
        Dim x As Int16
        ' The setting stores a full file name, saved after each successful pick below, so only its
        ' folder is used as the starting directory; an empty setting falls back to My Documents.
        Dim PathName As String = FileDirectory(GetSetting(RegTitle, "config", "Preset File", ""))
        ChangePreset(PresetSelected, True)
        Dim y, Start As Int16
        Dim OK As Boolean

        If PathName = "" Then
            OpenDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            OpenDialog.InitialDirectory = PathName
        End If
        OpenDialog.FileName = ""
        OpenDialog.Filter = "Single Preset (*.PS8)|*.PS8"
        OpenDialog.DefaultExt = "PS8"
        OpenDialog.Title = "Open a Preset"

        If OpenDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            SaveSetting(RegTitle, "config", "Preset File", OpenDialog.FileName)
            If System.IO.File.Exists(OpenDialog.FileName) Then
                ' The file is read into PresetTemp at index 1, and that same index is used for the
                ' checksum check; the read must succeed before the checksum is examined.
                If LoadPresetToTemp(OpenDialog.FileName, 1) Then
                    OK = True
                    ' OK is True at this point, so this test holds exactly when the checksum is
                    ' invalid and the ElseIf runs only when it is valid.
                    If OK = (Not ValidPresetChecksum(1, True)) Then
                        MsgBox("The preset checksum does not add up." & vbCrLf & "Could not load preset from file", MsgBoxStyle.Critical, Title)
                    ElseIf OK Then
                        ' PresetTemp holds one preset with rows from 0, while PresetData holds
                        ' every preset back to back, so each target row is offset by the selected
                        ' preset's start.
                        Start = PStart(PresetSelected)
                        ' Copies all 16 columns of rows 30 through 40 (11 rows); the rest of the
                        ' preset is left as it was.
                        For x = Start + 30 To Start + 40
                            For y = 0 To 15
                                PresetData(x, y) = PresetTemp(x - Start, y)
                            Next
                        Next
                        ' Outside the block above, only columns 7 to 11 of row 45 and columns 9 to
                        ' 13 of row 48 are taken from the file.
                        PresetData(Start + 45, 11) = PresetTemp(45, 11)
                        PresetData(Start + 45, 10) = PresetTemp(45, 10)
                        PresetData(Start + 45, 9) = PresetTemp(45, 9)
                        PresetData(Start + 45, 8) = PresetTemp(45, 8)
                        PresetData(Start + 45, 7) = PresetTemp(45, 7)
                        PresetData(Start + 48, 13) = PresetTemp(48, 13)
                        PresetData(Start + 48, 12) = PresetTemp(48, 12)
                        PresetData(Start + 48, 11) = PresetTemp(48, 11)
                        PresetData(Start + 48, 10) = PresetTemp(48, 10)
                        PresetData(Start + 48, 9) = PresetTemp(48, 9)
                        ChargerTabs.SelectTab("TabPresets")
                        LoadAllPresets(False, False)
                        WriteStatus(PresetNumText2(PresetSelected) & " Fuel Updated")
                    End If
                Else
                    MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical, Title)
                End If
            Else
                MsgBox("File " & OpenDialog.FileName & " could not be opened.", MsgBoxStyle.Critical, Title)
                Failed = True
            End If
        End If
        ' Clears the shared dialog's directory and name so this import's path is not carried into
        ' the dialog's next use.
        OpenDialog.InitialDirectory = ""
        OpenDialog.FileName = ""
    End Sub

    Private Sub GenerateFuelTable()
        Dim Failed As Boolean
        Dim Count1, Count2, Index As Integer
        Dim AvgVolts1, AvgVolts2 As Single
        Dim AhrIN1, AhrIN2 As Single
        Dim ChgOffset As Single
        Dim CCCount1, CCCount2 As Integer
        Dim Msg As String
        Dim MaxAmps1, MaxAmps2, MaxVolts1, MaxVolts2 As Single
        Dim MinAmps1, MinAmps2, MinVolts1, MinVolts2 As Single
        Dim FileName As String = DFile
        Failed = False
        Msg = ""
        Dim Points(10) As Integer
        Dim Volts As Single
        ' Read from PresetSelected before ChangePreset and SelectPreset run below; this value
        ' becomes the 100 entry of the table.
        Dim FullVolts As Single = LoadChargeVoltsVal(PresetSelected)

        ChargerTabs.SelectTab("TabPresets")
        ChangePreset(Preset(0), False)
        SelectPreset(Preset(0))
        Me.Refresh()

        If Not Failed Then
            ' Each check runs only if every earlier one passed, so the user sees just the first
            ' reason for failure.
            If Me.DataSetChg.Data.Rows.Count < 100 Then
                Failed = True
                MsgBox("There is not enough data in the graph to calculate fuel.", MsgBoxStyle.Information, Title)
            End If
        End If
        If Not Failed Then
            If Me.DataSetChg.Info.Rows.Count = 0 Then
                Failed = True
                MsgBox("The graph doesn't have charge info attached.  The graph is incomplete.", MsgBoxStyle.Information, Title)
            End If
        End If
        If Not Failed Then
            If Not Me.DataSetChg.Info(0).GenerateFuel Then
                Failed = True
                MsgBox("The graph needs to be from a Generate Fuel cycle on the " & Title & ".", MsgBoxStyle.Information, Title)
            End If
        End If

        If Not Failed Then
            MinVolts1 = 1000
            MaxVolts1 = -1000
            MinAmps1 = 1000
            MaxAmps1 = -1000
            CCCount1 = 0
            ' First pass over cycle 1 charge rows (Mode 6). It gathers voltage and set-current
            ' ranges, ignoring zero set current for the minimum. AhrIN1 ends as the AhrIN of the
            ' last matching row, and CCCount1 counts the rows before CV started.
            For Each Row As DataSetChg.DataRow In Me.DataSetChg.Data
                If Row.Mode = 6 And Row.Cycle = 1 Then
                    If Row.AvgCellVolts > MaxVolts1 Then MaxVolts1 = Row.AvgCellVolts
                    If Row.AvgCellVolts < MinVolts1 Then MinVolts1 = Row.AvgCellVolts
                    If Row.SetAmps > MaxAmps1 Then MaxAmps1 = Row.SetAmps
                    If Row.SetAmps < MinAmps1 And Not Row.SetAmps = 0 Then MinAmps1 = Row.SetAmps
                    AhrIN1 = Row.AhrIN
                    If Not Row.CVStarted Then CCCount1 += 1
                End If
            Next

            Count1 = 0
            AvgVolts1 = 0
            For Each Row As DataSetChg.DataRow In Me.DataSetChg.Data
                ' Averages the middle half of the charge by amp-hours. For example, if AhrIN1 is
                ' 2.0, only rows from 0.5 to 1.5 count. Cycle 1 includes CV rows here; cycle 2
                ' below does not.
                If Row.Mode = 6 And Row.Cycle = 1 And Row.AhrIN >= AhrIN1 * 0.25 And Row.AhrIN <= AhrIN1 * 0.75 Then
                    AvgVolts1 += Row.AvgCellVolts
                    Count1 += 1
                End If
            Next
            If Count1 > 0 Then AvgVolts1 /= Count1

            MinVolts2 = 1000
            MaxVolts2 = -1000
            MinAmps2 = 1000
            MaxAmps2 = -1000
            CCCount2 = 0
            For Each Row As DataSetChg.DataRow In Me.DataSetChg.Data
                If Row.Mode = 6 And Row.Cycle = 2 Then
                    If Row.AvgCellVolts > MaxVolts2 Then MaxVolts2 = Row.AvgCellVolts
                    If Row.AvgCellVolts < MinVolts2 Then MinVolts2 = Row.AvgCellVolts
                    If Row.SetAmps > MaxAmps2 Then MaxAmps2 = Row.SetAmps
                    If Row.SetAmps < MinAmps2 And Row.SetAmps > 0 Then MinAmps2 = Row.SetAmps
                    AhrIN2 = Row.AhrIN
                    If Not Row.CVStarted Then CCCount2 += 1
                End If
            Next

            Count2 = 0
            AvgVolts2 = 0
            For Each Row As DataSetChg.DataRow In Me.DataSetChg.Data
                If Row.Mode = 6 And Row.Cycle = 2 And Row.AhrIN >= AhrIN2 * 0.25 And Row.AhrIN <= AhrIN2 * 0.75 Then
                    If Not Row.CVStarted Then
                        AvgVolts2 += Row.AvgCellVolts
                        Count2 += 1
                    End If
                End If
            Next
            If Count2 > 0 Then AvgVolts2 /= Count2
        End If

        ' A zero average means no row fell in that cycle's window. Because of this check, the
        ' current checks below never see the untouched 1000 and -1000 starting values.
        If Not Failed And AvgVolts1 = 0 Then
            Failed = True
            MsgBox("Could not find a charge cycle 1." & vbCrLf & vbCrLf & "Please make sure the graph as a manual 1C charge and manual 1C discharge set to 2 cycles.", MsgBoxStyle.Information, Title)
        End If
        If Not Failed And AvgVolts2 = 0 Then
            Failed = True
            MsgBox("Could not find a charge cycle 2." & vbCrLf & vbCrLf & "Please make sure the graph as a manual 1C charge and manual 1C discharge set to 2 cycles.", MsgBoxStyle.Information, Title)
        End If
        ' The set current must stay within 0.01 A across the whole cycle.
        If Not Failed And MaxAmps1 - MinAmps1 > 0.01 Then
            Failed = True
            MsgBox("The set charge current varied from " & Format(MinAmps1, "0.00") & "A to " & Format(MaxAmps1, "0.00") & "A." & vbCrLf & vbCrLf & "Please select a graph with a manual current setting equal to the capacity of the pack.", MsgBoxStyle.Information, Title)
        End If
        If Not Failed And MaxAmps2 - MinAmps2 > 0.01 Then
            Failed = True
            MsgBox("The set charge current varied from " & Format(MinAmps2, "0.00") & "A to " & Format(MaxAmps2, "0.00") & "A." & vbCrLf & vbCrLf & "Please select a graph with a manual current setting equal to the capacity of the pack.", MsgBoxStyle.Information, Title)
        End If
        ' At least 50 constant-current rows per cycle are required to spread the ten table points.
        If Not Failed And CCCount1 < 50 Then
            Failed = True
            MsgBox("Could not find a charge cycle that was long enough provide fuel data.", MsgBoxStyle.Information, Title)
        End If
        If Not Failed And CCCount2 < 50 Then
            Failed = True
            MsgBox("Could not find a charge cycle that was long enough provide fuel data.", MsgBoxStyle.Information, Title)
        End If

        ChgOffset = 0
        If Not Failed Then
            ' The offset is the rise in mid-charge voltage from cycle 1 to cycle 2. For example,
            ' 3.95 - 3.88 gives 0.07, which is kept, while a rise of 0.2 is capped at 0.127. Zero
            ' or less fails.
            ChgOffset = AvgVolts2 - AvgVolts1
            If ChgOffset > 0.127 Then ChgOffset = 0.127F
            If ChgOffset <= 0 Then
                Failed = True
                MsgBox("The Calculated Charge Offset Voltage is negative.", MsgBoxStyle.Information, Title)
            End If
        End If

        If Not Failed Then
            For Index = 0 To 10
                ' Evenly spaced row indexes through the cycle 2 constant-current rows. CInt rounds
                ' halves to even, so with CCCount2 = 55, Points(1) is 6 and Points(3) is 16.
                ' Points(10) equals CCCount2, which Index never reaches.
                Points(Index) = CInt(CCCount2 * Index / 10)
            Next
            Index = 0
            For Each Row As DataSetChg.DataRow In Me.DataSetChg.Data
                ' The filter matches the one that produced CCCount2, so Index runs from 0 to
                ' CCCount2 - 1 and lines up with Points.
                If Row.Mode = 6 And Not Row.CVStarted And Row.Cycle = 2 Then
                    If Index = Points(0) Then
                        ' Only the 0 entry is capped at 3.3 V; the other entries take the
                        ' offset-corrected voltage as is.
                        Volts = Row.AvgCellVolts - ChgOffset
                        If Volts > 3.3 Then Volts = 3.3F
                        SaveFuelTableVal(Volts, 0)
                    End If
                    If Index = Points(1) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 10)
                    If Index = Points(2) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 20)
                    If Index = Points(3) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 30)
                    If Index = Points(4) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 40)
                    If Index = Points(5) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 50)
                    If Index = Points(6) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 60)
                    If Index = Points(7) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 70)
                    If Index = Points(8) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 80)
                    If Index = Points(9) Then SaveFuelTableVal(Row.AvgCellVolts - ChgOffset, 90)
                    Index += 1
                End If
            Next
            ' The 100 entry comes from the preset's charge voltage rather than from graph data.
            SaveFuelTableVal(FullVolts, 100)
            SaveChgOffsetVal(PresetSelected, ChgOffset)
            SaveCustomFuelVal(1)
        End If

        If Failed Then
            ' Any failure above leaves the wizard's Command at 98.
            FuelWizardWin.Command = 98
        End If

        If Not Failed Then
            LoadAllPresets(True, True)
            If AdvancedProperties.Checked And ShowDeveloper Then
                PresetTabs.SelectTab("fuel")
                FuelTable100List.Select()
            End If
        End If

        If Not Failed Then
            ' Sending to the charger happens only when the wizard's Command is 3. Command is set
            ' to 10 before the send, and the wizard is hidden whether or not the send succeeds.
            If FuelWizardWin.Command = 3 Then
                FuelWizardWin.Command = 10
                If SendPresetsToCharger() Then
                    MsgBox("Generate Fuel is Complete!", MsgBoxStyle.Information, Title)
                    FuelWizardWin.Hide()
                Else
                    MsgBox("The new fuel table could not be saved to the " & Title, MsgBoxStyle.Information, Title)
                    FuelWizardWin.Hide()
                End If
            End If
        End If
    End Sub

End Class
