''' <summary>
''' A wizard that builds a fuel-generation preset on the charger from an existing template preset
''' and then hands the run over to MainForm. InitForm fills the two preset lists and resets the
''' inputs to their defaults. GenerateFuelBut_Click checks the inputs and the charger state, then
''' copies the template's preset bits into the destination slot and overrides the rates, voltage and
''' name. It then sends the presets to the charger, selects the new preset and sets Command to 2. If
''' any step fails, the destination slot is restored from PresetDataBackup. UpdateStatus, the cancel
''' button and the close handler all read the shared Command value to decide what to show and
''' whether a running generation must be confirmed before stopping.
''' </summary>
Public Class FuelWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Progress code shared with MainForm. 0 means idle, 1 means saving presets and 2 means
    ''' started. UpdateStatus treats 3 as running, 10 as finished, and 97, 98 and 99 as cancelled,
    ''' failed and restart needed. Values of 90 and above are reset to 0 when a new run is started.
    ''' </summary>
    Public Command As Short = 0

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    ''' <summary>
    ''' Snapshot of the destination preset's 50 rows by 16 bits, taken before the template is copied
    ''' over it. It is written back only when a later step fails after the copy.
    ''' </summary>
    Dim PresetDataBackup(49, 15) As Boolean

    Private Sub FuelWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks for confirmation only while a run is active: Command is from 2 to 89 but not 10,
        ' and the charger mode is non-zero. In every other state the form just hides.
        If Command <> 10 And Command >= 2 And Command < 90 And MainForm.Mode(0) <> 0 Then
            ' Yes stops the run by setting EnterButtonNow, clearing the GenerateFuel flag and
            ' resetting Command. Any other answer sets e.Cancel, so the form stays open and the
            ' run continues.
            If MsgBox("Closing this wizard will stop generating fuel." & vbNewLine & vbNewLine & "Do you want to cancel generating fuel?.", MsgBoxStyle.YesNoCancel, MainForm.Title) = MsgBoxResult.Yes Then
                MainForm.EnterButtonNow = True
                ClearGenerateFuelFlag()
                Command = 0
                Me.Hide()
            Else
                e.Cancel = True
            End If
        Else
            Me.Hide()
        End If
    End Sub

    Private Sub ClearGenerateFuelFlag()
        ' Guards against an empty Info table so that row 0 is only touched when it exists.
        If MainForm.DataSetChg.Info.Rows.Count > 0 Then
            MainForm.DataSetChg.Info(0).GenerateFuel = False
        End If
    End Sub

    Private Sub CancelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBut.Click
        ' Uses the same active-run test as the close handler. Here, declining the prompt simply
        ' leaves the form open, so no cancel flag is needed.
        If Command <> 10 And Command >= 2 And Command < 90 And MainForm.Mode(0) <> 0 Then
            If MsgBox("Canceling this wizard will stop generating fuel." & vbNewLine & vbNewLine & "Do you want to cancel generating fuel?.", MsgBoxStyle.YesNoCancel, MainForm.Title) = MsgBoxResult.Yes Then
                MainForm.EnterButtonNow = True
                ClearGenerateFuelFlag()
                Command = 0
                Me.Hide()
            End If
        Else
            Me.Hide()
        End If
    End Sub

    Public Sub InitForm()
        TemplatePreset.Items.Clear()
        TemplatePreset.Text = ""
        ' Both lists are loaded with ShowAll True, so all 25 presets appear in order. List index 0
        ' is preset 1, which GenerateFuelBut_Click relies on when it uses SelectedIndex + 1 as the
        ' preset number.
        TemplatePreset.Items.AddRange(LoadPresetRange(True))
        
        NewPreset.Items.Clear()
        NewPreset.Text = ""
        NewPreset.Items.AddRange(LoadPresetRange(True))

        ' These defaults are exact strings that GenerateFuelBut_Click matches. A zero capacity and
        ' blank cells and name still fail validation until the user fills them in.
        PackCapacityList.Text = "0mAh"
        CellsList.Text = ""
        ChgCList.Text = "0.5C & 1C"
        DschCList.Text = "2C"
        DschVList.Text = "3.0V (Recommended for LiPo)"
        PresetNameL1.Text = ""
        CancelBut.Text = "&Cancel"
        Status.Text = ""
    End Sub

    Public Sub UpdateStatus()
        Select Case True
            ' The no-data check is tested first, so a lost charger connection overrides whatever
            ' Command says.
            Case MainForm.NoDataCNT >= MainForm.NoDataMAX
                Status.Text = "No Data from " & MainForm.Title
            Case Command = 0
                Status.Text = ""
            ' States 1 and 2 leave the text unchanged because GenerateFuelBut_Click writes its own
            ' progress messages during those steps.
            Case Command = 1, Command = 2
            Case Command = 3
                ' In modes 6 and 8 the cycle counter is appended to the mirrored main status.
                If MainForm.Mode(0) = 6 Or MainForm.Mode(0) = 8 Then
                    Status.Text = MainForm.Status.Text & "   Cycle " & MainForm.CyclesMOUT.Text
                Else
                    Status.Text = MainForm.Status.Text
                End If
            Case Command = 10
                Status.Text = "Fuel Table Successfully Generated."
                ' After a successful run the cancel button becomes a Done button. InitForm sets
                ' the caption back to Cancel.
                CancelBut.Text = "&Done"
            Case Command = 97
                Status.Text = "Generate Fuel Cancelled."
            Case Command = 98
                Status.Text = "Error were found calculating the fuel data."
            Case Command = 99
                Status.Text = "Generate Fuel must be re-started again."
            Case Else
                Status.Text = ""
        End Select
        ' Refresh forces a repaint so the new text shows immediately, even when this is called
        ' from a busy loop.
        Status.Refresh()
    End Sub

    Private Sub PackCapacityList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PackCapacityList.Leave
        Dim Value As Integer

        ' Round to the nearest 5.
        Value = RVal(PackCapacityList.Text)
        ' Rounds to the nearest multiple of 5 by adding half a step before truncating. For
        ' example, 1237 gives Int(1239.5 / 5) = 247, so 1235, while 1238 gives Int(1240.5 / 5) =
        ' 248, so 1240.
        Value = Int((Value + 2.5) / 5) * 5

        ' Check Limits.
        If Value < 0 Then
            Value = 0
        End If

        ' The upper clamp, 81915, is the largest multiple of 5 not above the 81920 limit that
        ' GenerateFuelBut_Click enforces.
        If Value > 81915 Then
            Value = 81915
        End If

        ' Update the field.
        PackCapacityList.Text = Format$(Value, "0") & "mAh"
    End Sub

    Private Sub PresetNameL1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PresetNameL1.KeyPress
        ' Blocks further typing once the trimmed text reaches 28 characters. Backspace, Chr(8),
        ' still passes, and setting KeyChar to Chr(0) discards the key.
        If Len(RTrim$(sender.Text)) >= 28 And e.KeyChar <> Chr(8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub Preset1NameL1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetNameL1.TextChanged
        ' PresetBreak.ForeColor is passed ByRef, so Visual Basic copies the colour chosen by
        ' ScrollBreak back into the property.
        ScrollBreak(sender.Text, PresetBreak.ForeColor)
    End Sub


    Public Sub ScrollBreak(ByVal TStr As String, ByRef BreakColor As Color)
        ' Pads to 28 characters so that the Mid$ checks at positions 12 and 13 always read a real
        ' character.
        If Len(TStr) < 28 Then
            TStr = TStr & Space(28 - Len(TStr))
        End If

        Select Case True
            Case Trim$(TStr) = ""
                BreakColor = Color.Green
            ' Green when a space sits at the 12th or 13th character (1-based). Otherwise red,
            ' unless the whole name is blank, which the first case already turned green.
            Case Mid$(TStr, 12, 1) = " " Or Mid$(TStr, 13, 1) = " "
                BreakColor = Color.Green
            Case Else
                BreakColor = Color.Red
        End Select
    End Sub

    ''' <summary>
    ''' Builds the preset list entries for presets 1 to 25. A visible, non-empty preset with a name
    ''' becomes its number, its chemistry and its first name line. When ShowAll is True, every other
    ''' preset becomes an "Empty Preset" or "Hidden Preset" entry, so the list holds exactly 25
    ''' items.
    ''' </summary>
    Function LoadPresetRange(ByVal ShowAll As Boolean) As String()
        ' Starts with one slot, so the first entry needs no ReDim. The array only grows when Row
        ' is already above 0.
        Dim RV(0) As String
        Dim Row As Short
        Dim PresetNum As Short
        Dim PresetChem4 As String
        Dim PresetNameL1Text As String
        Dim PresetNameL2AutoText As String

        ' Load the Preset Rows.
        Row = 0
        For PresetNum = 1 To 25
            PresetChem4 = Trim$(MainForm.PresetChem4(PresetNum))
            PresetNameL1Text = Trim$(MainForm.PresetNameL1Text(PresetNum))
            PresetNameL2AutoText = Trim$(MainForm.PresetNameL2AutoText(PresetNum))

            Select Case True
                ' The first case requires a name, a non-empty preset and a show value of 1.
                ' Because Select Case stops at the first true case, the ShowAll case only handles
                ' presets that fail this test.
                Case (PresetNameL1Text <> "" Or PresetNameL2AutoText <> "") And Not MainForm.PresetEmpty(PresetNum) And MainForm.PresetShowVal(PresetNum) = 1
                    ' Resize the array.
                    If Row > 0 Then
                      ReDim Preserve RV(Row)
                    End If

                    ' Add the header.
                    RV(Row) = Format(PresetNum, "0")
                    If PresetNum < 10 Then
                        ' Single-digit numbers get an extra space so the text lines up with
                        ' two-digit numbers. For example, preset 3 with chemistry LiPo and name
                        ' Pack gives "3   LiPo Pack".
                        RV(Row) = RV(Row) & " "
                    End If
                    RV(Row) = RV(Row) & "  " & PresetChem4 & " " & PresetNameL1Text
                    Row = Row + 1

                Case ShowAll
                    ' Resize the array.
                    If Row > 0 Then
                        ReDim Preserve RV(Row)
                    End If
                    ' Add the header.
                    RV(Row) = Format(PresetNum, "0")
                    If PresetNum < 10 Then
                        RV(Row) = RV(Row) & " "
                    End If

                    If MainForm.PresetEmpty(PresetNum) Then
                        RV(Row) = RV(Row) & ("  Empty Preset")
                    Else
                        RV(Row) = RV(Row) & ("  Hidden Preset")
                    End If
                    Row = (Row + 1)
            End Select
        Next PresetNum

        ' Row can only stay 0 when ShowAll is False and no preset is visible. The one
        ' pre-allocated slot then holds the placeholder text.
        If Row = 0 Then
            RV(0) = "No User Presets Found"
        End If

        Return RV
    End Function

    Private Sub TemplatePreset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TemplatePreset.KeyPress
        ' Swallows every typed key, so the template can only be chosen from the list and its text
        ' always matches a real entry.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub GenerateFuelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateFuelBut.Click
        Dim ChgRate As Single = 0
        Dim DschRate As Single = 0
        Dim DschVoltage As Single = 3
        Dim ChargePower As Single = 0
        Dim ManAmps As Single = 0
        Dim Error1 As Boolean = False
        Dim i As Integer
        Dim j As Integer
        Dim TempPreset As Boolean = False
        Dim TPreset As Integer
        Dim NPreset As Integer

        ' Check for inputs
        If Command >= 90 Then
            Command = 0
        End If

        ' The charge rate in amps uses the higher C value of the selected pair. For example, 2200
        ' mAh with "0.5C & 1C" gives 2.2 A, and "2C" discharge gives 2.2 × 2 = 4.4 A. A capacity
        ' outside 20 to 81920 mAh skips the rate calculation entirely.
        Select Case True
            Case RVal(PackCapacityList.Text) < 20
                Error1 = True
                MsgBox("Pack Capacity should be >= 20mAh.", MsgBoxStyle.Critical, MainForm.Title)
            Case RVal(PackCapacityList.Text) > 81920
                ' max value of integer * 10 bytes
                Error1 = True
                MsgBox("Pack Capacity should be <= 81920 mAh.", MsgBoxStyle.Critical, MainForm.Title)
            Case ChgCList.Text = "0.25C & 0.5C"
                ChgRate = RVal(PackCapacityList.Text) / 1000 / 2
                DschRate = RVal(PackCapacityList.Text) / 1000 * RVal(DschCList.Text)
            Case ChgCList.Text = "0.5C & 1C"
                ChgRate = RVal(PackCapacityList.Text) / 1000
                DschRate = RVal(PackCapacityList.Text) / 1000 * RVal(DschCList.Text)
            Case ChgCList.Text = "1C & 2C"
                ChgRate = RVal(PackCapacityList.Text) / 1000 * 2
                DschRate = RVal(PackCapacityList.Text) / 1000 * RVal(DschCList.Text)
            Case Else
                Error1 = True
                MsgBox("Plese select a Charge Rate.", MsgBoxStyle.Critical, MainForm.Title)
        End Select

        ' Discharge Rates are limited to 10A.
        If DschRate > 10 Then
            DschRate = 10
        End If
        'Charge Rates are limitied by the PowerLab 8.
        If ChgRate > 30 Then
            ChgRate = 30
        End If

        ' Check the Discharge Voltage value.
        Select Case True
            Case DschVList.Text = "2.7V (Recommended for A123/LiFe)"
                DschVoltage = 2.7
            Case DschVList.Text = "3.0V (Recommended for LiPo)"
                DschVoltage = 3.0
            Case DschVList.Text = "3.3V (LiPo)"
                DschVoltage = 3.3
            Case Else
                Error1 = True
                MsgBox("Please select a Discharge Voltage.", MsgBoxStyle.Critical, MainForm.Title)
        End Select

        ' Check the Power Supply Amps.
        If Error1 = False Then
            ' The limit is the supply voltage multiplied by the current limit from the supply tab
            ' or the battery tab, depending on which source is enabled.
            If MainForm.SupplyEnabled.Checked = True Then
                ManAmps = MainForm.SupplyVolts(0) * RVal(MainForm.SupplyCLimitList.Text)
            Else
                ManAmps = MainForm.SupplyVolts(0) * RVal(MainForm.BatteryCLimitList.Text)
            End If
        End If

        ' Each case reports a single problem and stops, so the order sets which message the user
        ' sees first. A mode of 99 is allowed at this point, but the later preset selection step
        ' requires mode 0.
        Select Case True
            Case Error1 = True
                ' Do Nothing. An error was already detected and reported.
            Case MainForm.NoDataCNT >= MainForm.NoDataMAX
                Error1 = True
                MsgBox("Charger not found.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.Mode(0) <> 0 And MainForm.Mode(0) <> 99
                Error1 = True
                MsgBox("Please stop " & MainForm.Title & ".", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.PresetBusy Or MainForm.CommandBusy Or MainForm.SendCode Or MainForm.StartUpdateBusy
                Error1 = True
                MsgBox(MainForm.Title & " is busy.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.SlavesFound(0) > 0
                Error1 = True
                MsgBox("A Slave " & MainForm.Title & " has been found." & vbNewLine & vbNewLine & "Only Generate Fuel with a single Master Charger.", MsgBoxStyle.Critical, MainForm.Title)
            Case InStr(TemplatePreset.Text, " Empty Preset", CompareMethod.Text) > 0
                Error1 = True
                MsgBox("The Template Preset is Empty.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.PresetErrors
                Error1 = True
                MsgBox("Please fix the preset errors first.", MsgBoxStyle.Critical, MainForm.Title)
            Case TemplatePreset.SelectedIndex < 0
                Error1 = True
                MsgBox("Please select a preset to use as the Template.", MsgBoxStyle.Critical, MainForm.Title)
            Case NewPreset.SelectedIndex < 0
                Error1 = True
                MsgBox("Please select where to save the preset.", MsgBoxStyle.Critical, MainForm.Title)
            ' SelectedIndex + 1 is the template's preset number. This holds only because InitForm
            ' lists all 25 presets.
            Case MainForm.LoadRequireNodesVal(CType(TemplatePreset.SelectedIndex + 1, Short)) <> 1
                Error1 = True
                MsgBox("The Template preset must require that the nodes are connected." & vbNewLine & vbNewLine & "Use a balanced preset.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.LoadStoreChgDschVal(CType(TemplatePreset.SelectedIndex + 1, Short)) <> 0
                Error1 = True
                MsgBox("The Template preset is set up as a Store Preset." & vbNewLine & vbNewLine & "Please use a different preset.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.LoadPowerModeVal(CType(TemplatePreset.SelectedIndex + 1, Short)) = 0
                Error1 = True
                MsgBox("The Template preset doesn't have a power mode setup." & vbNewLine & vbNewLine & "Please use a different preset.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.LoadDischargeModeVal(CType(TemplatePreset.SelectedIndex + 1, Short)) = 0
                Error1 = True
                MsgBox("The Template preset doesn't have a discharge mode setup." & vbNewLine & vbNewLine & "Please use a different preset.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.LoadUseFuelVal(CType(TemplatePreset.SelectedIndex + 1, Short)) = 0
                Error1 = True
                MsgBox("The Template preset doesn't use fuel." & vbNewLine & vbNewLine & "Please use a different preset.", MsgBoxStyle.Critical, MainForm.Title)
            Case RVal(CellsList.Text) < 1
                Error1 = True
                MsgBox("Please enter the number of cells in series.", MsgBoxStyle.Critical, MainForm.Title)
            Case Trim$(PresetNameL1.Text) = ""
                Error1 = True
                MsgBox("Please enter a unique name to describe the pack.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.OptionsChanged
                Error1 = True
                MsgBox("Please save the charger options first.", MsgBoxStyle.Critical, MainForm.Title)
            Case MainForm.PresetShowVal(CType(TemplatePreset.SelectedIndex + 1, Short)) <> 1
                Error1 = True
                MsgBox("The Template Preset is hidden.", MsgBoxStyle.Critical, MainForm.Title)
        End Select

        ' Check the power supply and charger rates.
        If Error1 = False Then
            ' Required output is the template's charge volts × cells × charge amps. For example,
            ' 4.2 × 3 × 2.2 = 27.72, which must not exceed 82% of the limit above. With 12 × 20 =
            ' 240, the threshold is 196.8.
            ChargePower = MainForm.LoadChargeVoltsVal(CType(TemplatePreset.SelectedIndex + 1, Short)) * RVal(CellsList.Text) * ChgRate
            Select Case True
                Case ChargePower > ManAmps * 0.82
                    Error1 = True
                    MsgBox("The input power to the charger is set less than the required output power." & vbNewLine & vbNewLine & "Please reduce the charge rate for generating fuel or increase the power supply limiting in the supply tab.", MsgBoxStyle.Critical, MainForm.Title)
                Case ChgRate > MainForm.LoadMaxAmpsVal(CType(TemplatePreset.SelectedIndex + 1, Short))
                    Error1 = True
                    MsgBox("The charge amps are larger than the template preset can accept." & vbNewLine & vbNewLine & "Please select a lower charge rate.", MsgBoxStyle.Critical, MainForm.Title)
            End Select
        End If

        ' Copy the preset
        If Error1 = False Then
            ' PStart gives each preset's first row in PresetData. Each preset occupies 50 rows of
            ' 16 bits, which is the block copied below.
            TPreset = PStart(CType(TemplatePreset.SelectedIndex + 1, Short))
            NPreset = PStart(CType(NewPreset.SelectedIndex + 1, Short))

            ' The destination is backed up before it is overwritten, so the failure path below can
            ' restore it exactly.
            For i = 0 To 49
                For j = 0 To 15
                    PresetDataBackup(i, j) = MainForm.PresetData(NPreset + i, j)
                Next j
            Next i
        End If

        If Error1 = False Then
            For i = 0 To 49
                For j = 0 To 15
                    MainForm.PresetData(NPreset + i, j) = MainForm.PresetData(TPreset + i, j)
                Next j
            Next i
        End If

        ' Copy force the cycles value in the new cell to 2.
        If Error1 = False Then
            ' Every setting written here goes to the destination slot and replaces the value
            ' copied from the template.
            MainForm.SaveCyclesVal(CType(NewPreset.SelectedIndex + 1, Short), 2)

            ' Disable End of Cycle Discharge
            MainForm.SaveEndDischargeVal(CType(NewPreset.SelectedIndex + 1, Short), 0)

            ' Force the mode to Manual charge.
            MainForm.SaveAutoChgRate(CType(NewPreset.SelectedIndex + 1, Short), "Manual Charge", True)

            ' Update the Charge and Discharge Rate.
            MainForm.SaveChargeAmpsVal(CType(NewPreset.SelectedIndex + 1, Short), ChgRate)
            MainForm.SaveDischargeAmpsVal(CType(NewPreset.SelectedIndex + 1, Short), DschRate)

            ' Update the Discharge Value.
            MainForm.SaveDischargeVoltsVal(CType(NewPreset.SelectedIndex + 1, Short), DschVoltage)

            ' Update the preset name.
            MainForm.SavePresetNameL1(CType(NewPreset.SelectedIndex + 1, Short), PresetNameL1.Text)
            MainForm.UpdatePresetNames(CType(NewPreset.SelectedIndex + 1, Short), True)

            ' Calculuate the checksums for the preset;
            MainForm.SaveAllChecksums()

            ' Update the preset errors;
            MainForm.CheckPresetErrors(MainForm.PresetSelected, True)

            ' Change the form data.
            MainForm.ChangePreset(MainForm.PresetSelected, True)

            ' Copy the preset to the charger.
            TempPreset = True
        End If

        ' Check for preset errors.
        If Error1 = False Then
            Select Case True
                ' The edited preset is checked again, because the new rates, voltage or name can
                ' create errors that the template did not have.
                Case MainForm.PresetErrors
                    Error1 = True
                    MsgBox("Please fix the preset errors first.", MsgBoxStyle.Critical, MainForm.Title)
            End Select
        End If

        ' 1: Set the Charger Preset
        If Error1 = False Then
            ' Command 1 keeps UpdateStatus from overwriting the "Saving Presets..." text while the
            ' transfer runs.
            Command = 1
            Status.Text = ("Saving Presets...")
            Me.Refresh()

            If MainForm.SendPresetsToCharger = False Then
                Error1 = True
                MsgBox("Couldn't save the new preset to the charger.", MsgBoxStyle.Critical, MainForm.Title)
            End If
        End If

        ' Select the Preset.
        If Error1 = False Then
            Select Case True
                ' Selecting the preset requires the charger to be fully idle, mode 0, with every
                ' preset change already saved.
                Case MainForm.Mode(0) <> 0
                    Error1 = True
                    MsgBox("Please clear the " & MainForm.Title & " error first.", MsgBoxStyle.Critical, MainForm.Title)
                Case MainForm.PresetsChanged
                    Error1 = True
                    MsgBox("Please save the preset changes first.", MsgBoxStyle.Critical, MainForm.Title)
                Case Else
                    Status.Text = ("Selecting Preset")
                    MainForm.SetPreset(CType(NewPreset.SelectedIndex + 1, Short))
            End Select
        End If

        ' Start Checking.
        If Error1 = False Then
            Status.Text = ("Starting...")
            Me.Refresh()
            ' Command 2 marks the run as active. From here the close and cancel handlers ask
            ' before stopping.
            Command = 2
        End If

        ' Stop and report errors.
        If Error1 Then
            ' The rollback runs only when the slot was actually overwritten. It restores the bits,
            ' then refreshes checksums, names, error flags and the form in the same order as the
            ' save path.
            If TempPreset Then
                For i = 0 To 49
                    For j = 0 To 15
                        MainForm.PresetData(NPreset + i, j) = PresetDataBackup(i, j)
                    Next j
                Next i
                MainForm.SaveAllChecksums()
                MainForm.UpdatePresetNames(CType(NewPreset.SelectedIndex + 1, Short), True)
                MainForm.CheckPresetErrors(MainForm.PresetSelected, True)
                MainForm.ChangePreset(MainForm.PresetSelected, True)
            End If
            Command = 0
        End If
    End Sub

    Private Sub TemplatePreset_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplatePreset.SelectionChangeCommitted
        ' Shows the chosen template's chemistry. The index maps to a preset number in the same way
        ' as in GenerateFuelBut_Click.
        PresetChem.Text = MainForm.PresetChem4(CType(TemplatePreset.SelectedIndex + 1, Short))
    End Sub

    Private Sub HelpFuel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpFuel.Click
        ' Open the help file
        Try
            ' Opens the help PDF in Acrobat Reader at page 55 with bookmarks shown. If the viewer
            ' cannot be started, the exception is caught and an information message is shown
            ' instead.
            System.Diagnostics.Process.Start("AcroRd32.exe", "/n/a " & Chr(34) & "page=55&zoom=100&navpanes=1&pagemode=Bookmarks" & Chr(34) & " " & Chr(34) & MainForm.helpfile & Chr(34))
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", MsgBoxStyle.Information, MainForm.Title)
        End Try
    End Sub
End Class
